/*
 * What the grid asks of any of its cells, header cells included: the selection flag and the
 * grid that holds the cell.
 */
namespace CalsaNex
{
    public interface ICell
    {
        bool IsSelected { get; set; }
        SchematicGrid ParentGrid { get; set; }
    }
}
