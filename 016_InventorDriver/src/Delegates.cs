/*
 * Callback signatures for progress text with a percentage, and for flagged log lines.
 */
namespace InventorDriver
{
    public delegate void DelGenerationProgress(string description, int perc);

    public delegate void DelLog(int swPrjID, string logLine, bool bErr);
}
