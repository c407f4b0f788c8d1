/*
 * Fills a copy of a spreadsheet template for one output project through the Open XML SDK. Generate
 * checks setup and the output folder. BuildExcelDocument then makes sure the template exists,
 * asking the user to find it if not, and lets event handlers cancel or redirect it. It copies the
 * template to the output folder and opens the copy. Each output field is routed by type to a
 * FillIn overload that writes a cell, a table or a new sheet, and every cell write records its
 * sheet in TouchedSheets so that formula results on those sheets are dropped before the document
 * is closed. The open document is held in Document and released by Dispose.
 */
using System;
using System.IO;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;

using System.Windows;
using Engine;
using System.Data;
using System.Drawing;
using System.Drawing.Imaging;
using System.Runtime.CompilerServices;

using DocumentFormat.OpenXml;
using DocumentFormat.OpenXml.Packaging;
using DocumentFormat.OpenXml.Spreadsheet;
using Microsoft.Win32;
using OfficeDriver.Resources;
using Windows = System.Windows;

namespace OfficeDriver
{
	public class ExcelDriver : OutputDriver, IDisposable
	{
        /// <summary>
        /// When set, the dialog for locating a missing template is shown modal to this window;
        /// otherwise it opens without an owner.
        /// </summary>
        internal Window OwnerWindow;
		
		public ExcelDriver(OutputExcel outExcel, string destinationPath)
			:base(outExcel, destinationPath)
		{
		}

        /// <summary>
        /// The destination copy opened for editing. BuildExcelDocument sets it, and every write
        /// helper works on it, so they can only run while it is open. Dispose releases it if it is
        /// still held.
        /// </summary>
        internal SpreadsheetDocument Document = null;

        /// <summary>
        /// Synchronized locks this instance for the whole call, so overlapping Generate calls on
        /// one driver run one after another.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        public bool Generate()
        {
            this.m_currentProjectCode = m_mainProject.Name;

            // Nothing is generated unless initialisation has succeeded; m_currentProjectCode is
            // set even on this early return.
            if (!m_bInit)
            {
                return false;
            }

            // Si falta el directorio de salida, lo creamos
            if (!Directory.Exists(m_destinationPath))
            {
                try
                {
                    Directory.CreateDirectory(m_destinationPath);
                }
                catch
                {
                    Log(m_mainProject, string.Format(ResourceStrings.OI004, m_destinationPath), LogMessageType.Error);
                    return false;
                }
            }
            // Exceptions escaping the build are shown to the user instead of being thrown. The
            // value returned is m_isBuildError as it stands afterwards.
            try
            {
                // m_mainProject is passed as OutputExcel, so a template path updated by
                // LoadTemplates is seen by the build through the same object.
                BuildExcelDocument(m_mainProject as OutputExcel);
            }
            catch(Exception ex)
            {
                KBMessage.ShowError(ex.Message, ex);   
            }
            return m_isBuildError;
        }

        private void BuildExcelDocument(OutputExcel excelOut)
        {
            // Stops before anything is copied when the source settings are rejected or the
            // template cannot be found or located.
            if (!this.LoadTemplates(excelOut))
            {
                return;
            }

            bool doLoadExcel = true;
            // Handlers may change the configurator path and may set doLoadExcel to false to skip
            // the whole build; in that case the final log entry is skipped too.
            excelOut.RaiseOnLoadConfigurationEvent(ref m_configuratorFilePath, ref doLoadExcel);
            if (!doLoadExcel)
            {
                return;
            }

            try
            {
                string filePath = excelOut.FilePath;
                // A handler may swap the template path before copying; the new path is stored back
                // on the project.
                excelOut.RaiseOnPreLoadTemplateEvent(ref filePath);
                excelOut.FilePath = filePath;

                // Output is always named after the project plus .xlsx, e.g. a project named Budget
                // gives Budget.xlsx in the destination folder, and an existing file of that name
                // is overwritten.
                string destinationExcelPath = Path.Combine(m_destinationPath, excelOut.Name + ".xlsx");

                try
                {
                    if (!Directory.Exists(m_destinationPath))
                    {
                        Directory.CreateDirectory(m_destinationPath);
                    }
                    File.Copy(excelOut.FilePath, destinationExcelPath, true);
                }
                catch
                {
                    // A failed copy is only logged; the open below still runs against whatever is
                    // at the destination path.
                    Log(excelOut, string.Format(ResourceStrings.OC002, destinationExcelPath), LogMessageType.Error);
                }
                Document = SpreadsheetDocument.Open(destinationExcelPath, true);
                if (Document != null)
                {
                    // Fields are handled in list order, and lookups of an unknown sheet fall back
                    // to the first sheet, so a cell or table field naming a sheet that a later
                    // sheet field creates is written to the first sheet. Other field types are
                    // ignored.
                    foreach (IGenericOutputField outField in excelOut.OutputFields)
                    {
                        if (outField.FieldType == FieldTypeEnum.ExcelSheet)
                        {
                            ExcelSheetField excelSheet = (ExcelSheetField)outField;
                            this.FillIn(excelOut, excelSheet);
                        }
                        else if (outField.FieldType == FieldTypeEnum.ExcelCell)
                        {
                            ExcelCellField excelCell = (ExcelCellField)outField;
                            this.FillIn(excelOut, excelCell);
                        }
                        else if (outField.FieldType == FieldTypeEnum.ExcelImage)
                        {
                            ExcelImageField excelImage = (ExcelImageField)outField;
                            this.FillIn(excelOut, excelImage);
                        }
                        else if (outField.FieldType == FieldTypeEnum.ExcelTable)
                        {
                            ExcelTableField excelTable = (ExcelTableField)outField;
                            this.FillIn(excelOut, excelTable);
                        }
                    }

                    // Runs after all writes, so every sheet written to has its formula results
                    // dropped once.
                    ClearAllValuesInSheet();

                    this.FillComments();


                    // Close saves and releases the package. If an exception occurs earlier in the
                    // block, Close is not reached and the document stays open until Dispose.
                    Document.Close();
                }
            }
            catch(Exception ex)
            {
                KBMessage.ShowError(ex.Message, ex);
            }


            // Logged whether or not the build above threw.
            Log(excelOut, ResourceStrings.OC015, LogMessageType.Information);

        }

        private bool LoadTemplates(OutputExcel excelOut)
        {
            // An empty source path is rejected before any file is touched.
            if (m_sourcePath.Length == 0)
            {
                Log(excelOut, ResourceStrings.OC007, LogMessageType.Error);
                return false;
            }

            // Source and destination paths may not be equal, compared ignoring case.
            if (m_sourcePath.ToLower() == m_destinationPath.ToLower())
            {
                Log(excelOut, ResourceStrings.OC013, LogMessageType.Error);
                return false;
            }

            bool bLoaded = false;
            // Existe la plantilla en la ruta guardada en tiemppo de diseño.
            try
            {
                // When the stored template path no longer exists, the user is told and asked to
                // pick the file. The dialog filters on the template's extension and starts at its
                // stored path.
                if (!File.Exists(m_mainProject.FilePath))
                {
                    KBMessage.ShowError(ResourceStrings.OC016, null);
                    Microsoft.Win32.OpenFileDialog openFileDlg = new Microsoft.Win32.OpenFileDialog();
                    openFileDlg.DefaultExt = Path.GetExtension(m_mainProject.FilePath);
                    openFileDlg.FileName = Path.GetFileName(m_mainProject.FilePath);
                    openFileDlg.Filter = string.Format("Excel files (*{0})|*{0}|All files (*.*)|*.*",
                        new object[] { Path.GetExtension(m_mainProject.FilePath) });
                    openFileDlg.CheckFileExists = true;
                    openFileDlg.FileName = m_mainProject.FilePath;
                    bool dialogResult;
                    if (OwnerWindow != null)
                    {
                        dialogResult = openFileDlg.ShowDialog(OwnerWindow).Value;
                    }
                    else
                    {

                        dialogResult = openFileDlg.ShowDialog().Value;
                    }

                    // Cancelling raises an exception that the catch below turns into a log entry
                    // and a false result.
                    if (!dialogResult)
                        throw new FileNotFoundException(ResourceStrings.OC018);

                    // Only a file with the same name, ignoring case, is accepted, so a moved
                    // template can be found in another folder but not replaced by a different
                    // file.
                    if (Path.GetFileName(openFileDlg.FileName).ToLower() != Path.GetFileName(m_mainProject.FilePath).ToLower())
                        throw new Exception(ResourceStrings.OC017);

                    // The new folder must pass the same destination check as the old one.
                    if (Path.GetDirectoryName(openFileDlg.FileName).ToLower() == m_destinationPath.ToLower())
                        throw new Exception(ResourceStrings.OC013);

                    // Ruta global actualizada.
                    this.m_mainProject.FilePath = openFileDlg.FileName;
                    m_sourcePath = Path.GetDirectoryName(openFileDlg.FileName);
                    
                    bLoaded = true;
                }
                else
                {
                    bLoaded = true;
                }

            }
            catch (Exception e)
            {
                // Any failure here, including a cancelled dialog, is logged with its stack trace
                // and yields false.
                Log(m_mainProject, e.Message + e.StackTrace, LogMessageType.Error);
            }

            return (bLoaded);
        }

        private void FillIn(OutputExcel output, ExcelCellField outputField)
        {
            string cellCoord = outputField.Address;
            string sheetName = outputField.SheetName;

            try
            {

                bool bFilled = false;
                // Numeric fields are written with the Number type and all others as String; the
                // shared string path of InsertValueInExcel is not used here.
                if (outputField.IsNumber())
                    bFilled = InsertValueInExcel(outputField.SheetName, outputField.Address, outputField.ValueAsType, CellValues.Number);
                else
                    bFilled = InsertValueInExcel(outputField.SheetName, outputField.Address, outputField.ValueAsType, CellValues.String);

                // A false result produces no log entry; only exceptions are logged as errors.
                if (bFilled)
                    Log(output, string.Format(ResourceStrings.OC005, cellCoord, sheetName), LogMessageType.Information);
            }
            catch (Exception)
            {
                Log(output, string.Format(ResourceStrings.OC012, cellCoord, sheetName), LogMessageType.Error);
            }
        }

        private void FillIn(OutputExcel output, ExcelImageField imageField)
        {
        }


        private void FillIn(OutputExcel output, ExcelSheetField outputField)
        {
            // The field's value is the name for the new sheet.
            string sheet = outputField.ValueAsType;

            try
            {
                // Passed by ref, so an empty name comes back as the generated default.
                CreateWorkSheet(Document.WorkbookPart, ref sheet);
            }
            catch
            {
                // An empty name is shown as <BLANK> in the error entry.
                if(string.IsNullOrEmpty(sheet))
                {
                    sheet = "<BLANK>";
                }

                Log(output, ResourceStrings.OC019 + sheet, LogMessageType.Error);
            }
        }

        private void FillIn(OutputExcel output, ExcelTableField outputField)
        {
            try
            {
                // Success is logged with the start coordinate; a false result, such as no table or
                // no columns, logs nothing.
                if (InsertTableInExcel(output, outputField.Coord, outputField.SheetName, outputField.Table))
                    Log(output, ResourceStrings.OC008 + outputField.Coord, LogMessageType.Information);
            }
            catch (Exception)
            {
                Log(output, ResourceStrings.OC020 + outputField.Coord, LogMessageType.Error);
            }
        }

        private void FillComments()
        {
            //Driver de Excel ... no hay
        }

        /// <summary>
        /// Encodes the image in the given format and returns the bytes; the stream is disposed
        /// before returning.
        /// </summary>
        private static byte[] ImageToByte(System.Drawing.Image img, ImageFormat format)
        {
            byte[] byteArray = null;
            using (MemoryStream stream = new MemoryStream())
            {
                img.Save(stream, format);

                byteArray = stream.ToArray();
            }
            return byteArray;
        }

        /// <summary>
        /// Writes one value into one cell, creating the cell if needed. Returns true once the cell
        /// is written and its worksheet saved.
        /// </summary>
        private bool InsertValueInExcel(string strSheetName, string strAddress, string strValue, CellValues enCellValueType)
        {
            bool ret = false;
            int iSI = 0;
            // For SharedString the text is stored once in the workbook's shared string table and
            // the cell gets its index, e.g. the third distinct string is written as 2. The table
            // part is created on first use.
            if (enCellValueType == CellValues.SharedString)
            {
                // Get the SharedStringTablePart. If it does not exist, create a new one.
                SharedStringTablePart shareStringPart;
                if (Document.WorkbookPart.GetPartsOfType<SharedStringTablePart>().Count() > 0)
                {
                    shareStringPart = Document.WorkbookPart.GetPartsOfType<SharedStringTablePart>().First();
                }
                else
                {
                    shareStringPart = Document.WorkbookPart.AddNewPart<SharedStringTablePart>();
                }
                iSI = InsertSharedStringItem(strValue, shareStringPart);
            }

            // Looked up by name, falling back to the first sheet when the name is empty or not
            // found.
            WorksheetPart worksheetPart = GetWorksheetPartByName(Document.WorkbookPart, strSheetName);

            if (worksheetPart == null)
                return (ret);

            // Uppercased so column letters match the references of existing cells.
            strAddress = strAddress.ToUpper();
            uint iRowIndex = GetRowHumanIndexFromToken(strAddress);
            if (iRowIndex <= 0)
                return (false);
            string sColIndex = GetColumnIndexFromToken (strAddress);
            if (sColIndex.Length <0 || sColIndex.Length > 2)
                return (false);

            Cell theCell = InsertCellInWorksheet(sColIndex, iRowIndex, worksheetPart);

            // If the cell exists, append the new value.
            if (theCell != null)
            {
                // A value starting with '=' becomes the cell's formula, passed as is. The data
                // type is not changed, and any cached value stays until ClearAllValuesInSheet
                // removes it.
                if (!string.IsNullOrEmpty(strValue) && strValue[0] == '=')
                {
                    theCell.CellFormula = new CellFormula(strValue);
                }
                else
                {
                    if (enCellValueType == CellValues.SharedString)
                    {
                        theCell.CellValue = new CellValue(iSI.ToString());
                    }
                    else
                    {
                        theCell.CellValue = new CellValue(strValue);
                    }
                    theCell.DataType = new EnumValue<CellValues>(enCellValueType);
                }
                // Records the sheet so its formula results are cleared before closing.
                EnqueueSheetToClear(strSheetName);
                // Save the new worksheet.
                worksheetPart.Worksheet.Save();
                ret = true;
            }
            return (ret);
        }


        private static int InsertSharedStringItem(string text, SharedStringTablePart shareStringPart)
        {
            // If the part does not contain a SharedStringTable, create one.
            if (shareStringPart.SharedStringTable == null)
            {
                shareStringPart.SharedStringTable = new SharedStringTable();
            }
            // i counts the items scanned. On a match it is that item's position; after the loop it
            // equals the count, which is the index the appended item gets. Example: with items a
            // and b, text b returns 1, and text c is appended and returns 2.
            int i = 0;

            // Iterate through all the items in the SharedStringTable. If the text already exists, return its index.
            foreach (SharedStringItem item in shareStringPart.SharedStringTable.Elements<SharedStringItem>())
            {
                if (item.InnerText == text)
                {
                    return i;
                }
                i++;
            }
            // The text does not exist in the part. Create the SharedStringItem and return its index.
            shareStringPart.SharedStringTable.AppendChild(new SharedStringItem(new DocumentFormat.OpenXml.Spreadsheet.Text(text)));
            shareStringPart.SharedStringTable.Save();

            return i;
        }

        private static WorksheetPart GetWorksheetPartByName(WorkbookPart wbPart, string sheetName)
        {
            IEnumerable<Sheet> sheets;
            // A null name is treated as empty.
            if (sheetName == null)
                sheetName = "";
            // An empty or unmatched name falls back to all sheets, so the workbook's first sheet
            // is returned; First throws only when the workbook has no sheets.
            if (sheetName.Length > 0)
            {
                sheets = wbPart.Workbook.Descendants<Sheet>().Where(s => s.Name == sheetName);
                if (sheets.Count() == 0)
                    sheets = wbPart.Workbook.Descendants<Sheet>();

            }
            else
                sheets = wbPart.Workbook.Descendants<Sheet>();

            string relationshipId = sheets.First().Id;
            // The sheet's Id is the relationship id from the workbook part to its worksheet part.
            return (WorksheetPart)wbPart.GetPartById(relationshipId);

        }
        private static uint GetRowHumanIndexFromToken(string strAddress)
        {
            Regex regex = new Regex(@"\d+");
            Match match = regex.Match(strAddress);
            return (uint.Parse(match.Value));
        }
        private static string GetColumnIndexFromToken(string strAddress)
        {
            Regex regex = new Regex(@"[A-Za-z]+");
            Match match = regex.Match(strAddress);
            return (match.Value);
        }
        // Given a worksheet and an address (reference), inserts a cell into the worksheet. 
        // If the cell already exists, returns it. 
        private static Cell InsertCellInWorksheet(string strCellColIndex, uint iRowHumanIndex, WorksheetPart worksheetPart)
        {
            Worksheet worksheet = worksheetPart.Worksheet;
            SheetData sheetData = worksheet.GetFirstChild<SheetData>();
            // The reference is the column letters followed by the row number, e.g. C and 7 give
            // C7.
            string strCellReference = strCellColIndex + iRowHumanIndex;

            // If the worksheet does not contain a row with the specified row index, insert one.
            Row row;
            // Rows are matched by RowIndex; a missing row is inserted before the first row with a
            // higher RowIndex, or appended at the end of the sheet data if there is none.
            if (sheetData.Elements<Row>().Where(r => r.RowIndex == iRowHumanIndex).Count() != 0)
            {
                row = sheetData.Elements<Row>().Where(r => r.RowIndex == iRowHumanIndex).First();
            }
            else
            {
                row = new Row() { RowIndex = iRowHumanIndex };
                sheetData.InsertBefore(row, sheetData.Elements<Row>().FirstOrDefault(r => r.RowIndex > iRowHumanIndex));
            }
            // Every row touched gets its span set to the full column range 1 to 16384.
            row.Spans = new ListValue<StringValue>() { InnerText = "1:16384" };

            // If there is not a cell with the specified column name, insert one.  
            if (row.Elements<Cell>().Where(c => c.CellReference.Value == strCellReference).Count() > 0)
            {
                return row.Elements<Cell>().Where(c => c.CellReference.Value == strCellReference).First();
            }
            else
            {
                // Cells must be in sequential order according to CellReference. Determine where to insert the new cell.
                Cell refCell = null;
                // The first existing cell whose column comes later (more letters, or as many letters
                // and greater alphabetically, ignoring case) becomes the insertion point, so AA
                // follows Z. If none does, refCell stays null and the new cell goes at the end of the row.
                foreach (Cell cell in row.Elements<Cell>())
                {
                    string strColIndex = GetColumnIndexFromToken(cell.CellReference.Value);
                    if (strColIndex.Length > strCellColIndex.Length || (strColIndex.Length == strCellColIndex.Length && string.Compare(strColIndex, strCellColIndex, true) > 0))
                    {
                        refCell = cell;
                        break;
                    }
                }
                Cell newCell = new Cell() { CellReference = strCellReference };
                row.InsertBefore(newCell, refCell);
                // Saved at once, and the caller saves again after writing the value.
                worksheet.Save();

                return newCell;
            }
        }

        private WorksheetPart CreateWorkSheet(WorkbookPart wbPart, ref string sheetName)
        {
            // Add a new worksheet part to the workbook.
            WorksheetPart newWorksheetPart = wbPart.AddNewPart<WorksheetPart>();
            // The new part starts with an empty SheetData, which InsertCellInWorksheet expects to
            // find.
            newWorksheetPart.Worksheet = new Worksheet(new SheetData());
            newWorksheetPart.Worksheet.Save();

            Sheets sheets = wbPart.Workbook.GetFirstChild<Sheets>();
            string relationshipId = wbPart.GetIdOfPart(newWorksheetPart);

            // Get a unique ID for the new sheet.
            uint sheetId = 1;
            // The new SheetId is one more than the largest existing one, e.g. ids 1, 2 and 5 give
            // 6; with no sheets it is 1.
            if (sheets.Elements<Sheet>().Count() > 0)
            {
                sheetId = sheets.Elements<Sheet>().Select(s => s.SheetId.Value).Max() + 1;
            }

            // An empty name becomes Sheet plus that id, e.g. Sheet6, and the ref parameter carries
            // it back to the caller.
            if (string.IsNullOrEmpty(sheetName))
                sheetName = "Sheet" + sheetId;

            // Appended last, so the new sheet follows the template's sheets.
            Sheet sheet = new Sheet() { Id = relationshipId, SheetId = sheetId, Name = sheetName };
            sheets.Append(sheet);
            wbPart.Workbook.Save();

            return newWorksheetPart;
        }

        private bool InsertTableInExcel(OutputExcel output, string strAddress, string sheetName, DataTable theTable)
        {
            // Without a table or without columns nothing is written and false is returned.
            if (theTable == null || theTable.Columns.Count <= 0)
                return (false);

            // An empty start address means A1.
            if (string.IsNullOrEmpty(strAddress))
            {
                strAddress = "A1";
            }

            bool ret = false;

            WorksheetPart worksheetPart = GetWorksheetPartByName(Document.WorkbookPart, sheetName);

            if (worksheetPart == null)
                return (ret);

            // Headers go across the start row, one per column, using the caption, or the column
            // name when the caption is empty.
            string strAddressCurrent = strAddress;
            foreach (System.Data.DataColumn col in theTable.Columns)
            {
                string colName;
                if (string.IsNullOrEmpty(col.Caption))
                {
                    colName = col.ColumnName;
                }
                else
                {
                    colName = col.Caption;
                }
                // Each header is written as a String cell; a failed write is logged and the row
                // continues.
                if (!InsertValueInExcel(sheetName, strAddressCurrent, colName, CellValues.String))
                    Log(output, string.Format(ResourceStrings.OC012, strAddressCurrent,sheetName ), LogMessageType.Error);

                strAddressCurrent = IncrementColum(strAddressCurrent);

            }


            // Data rows start one row below the header, in the start column.
            strAddressCurrent = IncrementRow(strAddress);

            foreach (System.Data.DataRow row in theTable.Rows)
            {
                string strAddressNext = strAddressCurrent;
               foreach (System.Data.DataColumn col in theTable.Columns)
                {
                    // Every value is written as its ToString text, so numbers and dates land as
                    // String cells, and DBNull gives an empty string.
                    var cellValue = row[col.Ordinal].ToString();
                    if (!InsertValueInExcel(sheetName, strAddressNext, cellValue, CellValues.String))
                        Log(output, string.Format(ResourceStrings.OC012, strAddressNext, sheetName), LogMessageType.Error);
                    strAddressNext = IncrementColum(strAddressNext);
                }
                // Moves down one row and back to the start column for the next data row.
                strAddressCurrent = IncrementRow(strAddressCurrent);
            }
            worksheetPart.Worksheet.Save();
            // True is returned once all rows have been attempted, even if some cell writes failed.
            ret = true;
            return (ret);
        }

        //Transform a decimal number to a Excel column (A,B,...Z,AA,AB, etc)

        public string NumToLetter(int col)
        {
            // Values 1 to 26 map straight to A to Z by adding 64, the code of the character before
            // A.
            if (col <= 26)
            {
                return ((char)(col + 64)).ToString();
            }
            // Above 26 the value is made zero-based so the last letter cycles 1 to 26. For
            // example, 28 becomes 27, giving 1 (A) and 2 (B), so AB; 52 gives A and Z, so AZ.
            col--;
            return NumToLetter(col / 26) + NumToLetter(col % 26 + 1);
        }

        //Transform a Excel column (A,B,...Z,AA,AB, etc) to a decimal number
        public int LetterToNum(string col)
        {
            col = col.ToUpper();
            // A single letter is its character code minus 64, so A is 1 and Z is 26.
            if (col.Length == 1)
            {
                int num = (int)col[0];
                return num - 64;
            }
            // Two letters give the first times 26 plus the second, e.g. AB is 26 + 2 = 28; any
            // other length returns 0.
            if (col.Length == 2)
            {
                int val = LetterToNum(col[0].ToString()) * 26;
                val += LetterToNum(col[1].ToString());
                return val;
            }
            return 0;
        }
        //Retrieves the next column

        public string IncrementColum(string cellCoord)
        {
            string col = GetColumnIndexFromToken(cellCoord);
            uint row = GetRowHumanIndexFromToken(cellCoord);

            // Moving right converts the letters to a number, adds one and converts back, keeping
            // the row. For example, column Z (26) becomes 27, which is AA.
            int totalCol = LetterToNum(col);
            totalCol++;
            return NumToLetter(totalCol) + row;
        }
        public string IncrementRow(string cellCoord)
        {
            string col = GetColumnIndexFromToken(cellCoord);
            uint row = GetRowHumanIndexFromToken(cellCoord);

            // The column is kept and the row number goes up by one.
            row++;
            return col + row;
        }

        public void ClearAllValuesInSheet()
        {
            // Only sheets that received a value are visited.
            foreach (string sheetName in TouchedSheets)
            {
                WorksheetPart worksheetPart = GetWorksheetPartByName(Document.WorkbookPart, sheetName);

                if(null != worksheetPart)
                {
                    SheetData sheetData = worksheetPart.Worksheet.GetFirstChild<SheetData>();
                    if(null != sheetData)
                    {
                        foreach (Row r in sheetData.Elements<Row>())
                        {
                            foreach (Cell c in r.Elements<Cell>())
                            {
                                // Formula cells lose their cached result, since values written
                                // earlier may change what their formula computes; cells without a
                                // formula keep their values.
                                if (c.CellFormula != null && c.CellValue != null)
                                {
                                    c.CellValue.Remove();
                                }
                            }
                        }
                    }
                    // Saved once per visited sheet, even when it has no SheetData.
                    worksheetPart.Worksheet.Save();
                }
                

            }
        }

        /// <summary>
        /// Names of sheets written to, in first-write order and without duplicates (compared
        /// case-sensitively); read by ClearAllValuesInSheet.
        /// </summary>
        internal List<string> TouchedSheets = new List<string>();

        private void EnqueueSheetToClear(string sheetName)
        {
            // Empty names are not recorded.
            if (string.IsNullOrEmpty(sheetName))
                return;
            if (TouchedSheets.IndexOf(sheetName) >= 0)
                return;
            TouchedSheets.Add(sheetName);
        }
    


        public void Dispose()
		{
			// Releases the document if it is still held, then clears the log list and drops both
			// log fields.
			if (Document != null)
                Document.Dispose();
			m_log = null;
			m_logArray.Clear();
			m_logArray = null;

		}
    }
}
