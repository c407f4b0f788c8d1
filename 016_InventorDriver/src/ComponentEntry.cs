/*
 * Pairs an Inventor component occurrence with an integer level value.
 */
using Inventor;

namespace InventorDriver
{
    internal struct ComponentEntry
    {
        internal ComponentOccurrence Occurrence;

        internal int Level;
    }
}
