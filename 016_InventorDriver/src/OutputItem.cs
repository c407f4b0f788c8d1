/*
 * Value record holding an output name, its file path and an inclusion flag.
 */
namespace InventorDriver
{
    internal struct OutputItem
    {
        internal string Name;

        internal string FilePath;

        internal bool IsIncluded;
    }
}
