/*
 * A marker attribute with no data, so its presence alone carries its meaning.
 */
using System;

namespace Engine
{
    public class IncludeWhenNotUserDefinedAttribute : System.Attribute
    {
        public IncludeWhenNotUserDefinedAttribute()
        {
        }
    }
}
