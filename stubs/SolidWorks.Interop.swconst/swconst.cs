/*
 * Stands in for the SolidWorks interop constants assembly (SolidWorks.Interop.swconst): the
 * enumerations and values that Engine passes to and compares with the CAD application.
 */
namespace SolidWorks.Interop.swconst
{
    public enum swDocumentTypes_e
    {
        swDocPART = 1,
        swDocASSEMBLY = 2,
        swDocDRAWING = 3
    }

    public enum swOpenDocOptions_e
    {
        swOpenDocOptions_Silent = 1
    }

    /// <summary>
    /// Load error codes; the stand-in application reports swGenericError for a missing file.
    /// </summary>
    public enum swFileLoadError_e
    {
        swGenericError = 1
    }

    public enum swSelectType_e
    {
        swSelSHEETS = 12,
        swSelDRAWINGVIEWS = 14
    }

    public enum swCallBackType_e
    {
        swCallBackPlugin = 1
    }
}
