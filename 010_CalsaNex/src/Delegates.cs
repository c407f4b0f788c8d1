/*
 * Handlers for the selection boxes' and the project properties panel's own events.
 */
using CalsaNexInterfaces;

namespace CalsaNex
{
    public delegate void SchemBoxSelectionChangedEventHandler(Schem functionality);

    public delegate void CompSelectBoxSelectionChangedEventHandler(string selectedCompName);

    public delegate void OKClickedEventHandler();
}
