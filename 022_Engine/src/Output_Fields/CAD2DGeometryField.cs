using System.Windows;

namespace Engine.Output_Fields
{
    /// <summary>
    /// A 2D geometry field for a CAD output.
    /// </summary>
    public class CAD2DGeometryField : GenericOutputField<double>
    {
        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="parentOutput"></param>
        /// <param name="name"></param>
        public CAD2DGeometryField(IOutput parentOutput, string name)
            : base(parentOutput, FieldTypeEnum.CAD2DGeometry, name)
        {
            
        }
        /// <summary>
        /// Default constructor for cloning
        /// </summary>
        public CAD2DGeometryField()
        {
        }
    }
}
