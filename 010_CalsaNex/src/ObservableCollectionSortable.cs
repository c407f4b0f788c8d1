/*
 * The observable collection a grid keeps its BOM rows in.
 */
using System.Collections.ObjectModel;

namespace CalsaNex
{
    public class ObservableCollectionSortable<T> : ObservableCollection<T>
    {
    }
}
