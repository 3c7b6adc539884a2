namespace ObroVik.MSO
{
 /// <summary>Excel error values a worksheet function can return (the numbers Excel's CVErr uses).</summary>
 public enum ADXExcelError
 {
  xlErrRef = 2023,
  xlErrNA = 2042
 }

 /// <summary>
 /// A reference to a rectangle of cells that a host passes to a worksheet function for a range
 /// argument: zero-based first and last row and column of the sheet, and the worksheet they are on.
 /// </summary>
 public class ADXExcelRef
 {
  public ADXExcelRef(int rowFirst, int rowLast, int columnFirst, int columnLast, object worksheet = null)
  {
   Worksheet = worksheet;
   RowFirst = rowFirst;
   RowLast = rowLast;
   ColumnFirst = columnFirst;
   ColumnLast = columnLast;
  }

  public int RowFirst { get; private set; }
  public int RowLast { get; private set; }
  public int ColumnFirst { get; private set; }
  public int ColumnLast { get; private set; }
  public object Worksheet { get; private set; }
 }
}
