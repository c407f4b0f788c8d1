/*
 * Stands in for the interop assembly of the AutoCAD add-in (ACadComExtender.Interop) that
 * ACADUtilities obtains through AcadApplication.GetInterfaceObject: the interface it reads the
 * drawing's parameters through.
 */
namespace ACadComExtender.Interop
{
    public interface IKBMaxInterface
    {
        /// <summary>
        /// Fills parameterList with the drawing's parameters as name;value pairs.
        /// </summary>
        void ReadParameters(ref string parameterList);
    }
}
