/*
 * The header cell at row 0, column 0, where the row and column headers meet. A Cell subclass whose
 * constructor only calls the base constructor.
 */
namespace CalsaNex
{
    public class OriginHeaderCell : Cell
    {
        public OriginHeaderCell()
            : base()
        {
        }
    }
}
