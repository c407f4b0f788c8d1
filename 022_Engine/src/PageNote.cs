/*
 * Holds note data for a parameter on a named page, as public fields with no behaviour.
 */
namespace Engine
{
    public class PageNote
    {
        public string PageName;
        public string ParamName;
        public string Description;
        public string Description2;
        public string Blob;
        public bool _ReadOnly;
    }
}
