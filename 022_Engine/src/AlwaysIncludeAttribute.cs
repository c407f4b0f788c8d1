using System;
using System.Linq;
using System.Windows;

namespace Engine
{
    /// <summary>
    /// When applied to an object, this attribute tells the Save functionality not to 
    /// use its "only save what is different from default values" feature.
    /// Always save this object.
    /// </summary>
    /// <remarks></remarks>
    public class AlwaysIncludeAttribute : System.Attribute
    { }

}
