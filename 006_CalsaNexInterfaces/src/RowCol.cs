/*
 * Mutable row and column pair for a grid position. The empty constructor leaves both at zero, and
 * neither value is range-checked.
 */
namespace CalsaNexInterfaces
{
  public class RowCol
  {
    int m_row;
    int m_column;

    public int Row
    {
      get { return m_row; }
      set { m_row = value; }
    }
    public int Column
    {
      get { return m_column; }
      set { m_column = value; }
    }

    public RowCol()
    {
    }

    public RowCol(int row, int col)
    {
      Row = row;
      Column = col;
    }
  }
}
