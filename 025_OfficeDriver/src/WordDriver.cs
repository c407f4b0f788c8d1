/*
 * Builds a Word document from a configured template. It copies the template into the destination
 * folder, opens the copy with the Open XML SDK, and adds any default styles it lacks. It then
 * applies each output field in list order: text lines, pictures and tables go into the document
 * body, and content-control values and images go into its custom XML parts. Generate is the entry
 * point and runs GenerateWord, which drives the Set* helpers. Those helpers all work on the shared
 * WordDocument field, so they only act while that document is open. Each failure is logged rather
 * than thrown, and the build-error flag is returned at the end.
 */
using System;
using System.IO;
using System.Text;
using System.Data;
using System.Linq;
using System.Xml;
using System.Xml.Linq;
using System.Drawing;
using System.Reflection;
using System.Xml.XPath;
using System.Drawing.Imaging;
using System.Windows;
using System.Runtime.CompilerServices;

using DocumentFormat.OpenXml;
using DocumentFormat.OpenXml.Packaging;
using D = DocumentFormat.OpenXml.Drawing;
using DW = DocumentFormat.OpenXml.Drawing.Wordprocessing;
using PIC = DocumentFormat.OpenXml.Drawing.Pictures;
using W = DocumentFormat.OpenXml.Wordprocessing;
using DSP = DocumentFormat.OpenXml.Drawing.Spreadsheet;
using DC = DocumentFormat.OpenXml.Drawing.Charts;
using M = DocumentFormat.OpenXml.Math;
using V = DocumentFormat.OpenXml.Vml;
using WP = DocumentFormat.OpenXml.Drawing.Wordprocessing;
using A = DocumentFormat.OpenXml.Drawing;

using Engine;
using System.Windows.Forms;


namespace OfficeDriver
{
	public class WordDriver : OutputDriver, IDisposable
	{
		#region Private Members

		/// <summary>
		/// The package opened by GenerateWord; SetTextInWord, SetImageInWord, SetTableInWord and
		/// SetContentControl all write through it, and Dispose releases it.
		/// </summary>
		internal WordprocessingDocument WordDocument;

		#endregion

		public WordDriver(Engine.OutputWord outWord, string destinationPath)
			: base(outWord, destinationPath)
		{

		}

		#region Public Functions

		/// <summary>
		/// Synchronized locks on the instance, so two calls to Generate on the same driver cannot
		/// interleave their use of WordDocument.
		/// </summary>
		[MethodImpl(MethodImplOptions.Synchronized)]
		public bool Generate()
		{

			#region Crezione rootFolderName
			// The project code is taken from m_rootPrj when m_configPrj has a non-empty code;
			// otherwise it is the configurator file name without its extension.
			if (m_configPrj.ConfigurationCode.ValueAsType.Length > 0)
				m_currentProjectCode = m_rootPrj.ConfigurationCode.ValueAsType;
			else
				m_currentProjectCode = Path.GetFileNameWithoutExtension(m_configuratorFilePath);
			#endregion

			#region Check parameters
			//post-condizoni
			if (m_bInit == true)
			{
				//verifica che la directory destinationPath esista, altrimenti la crea. Se non è possibile viene generato un messaggio di errore
				if (!Directory.Exists(m_destinationPath))
				{
					// A destination folder that cannot be created ends the run before any template
					// is touched, and Generate returns false.
					try
					{
						Directory.CreateDirectory(m_destinationPath);
					}
					catch
					{
						Log(m_mainProject, String.Format(OfficeDriver.Resources.ResourceStrings.CannotCreateFolder, m_destinationPath), LogMessageType.Error);
						return false;
					}
				}

				try
				{
					// Exceptions from the whole generation are shown to the user here instead of
					// being rethrown, so Generate still returns the error flag.
					GenerateWord((OutputWord)m_mainProject);
				}
				catch (Exception exc)
				{
					KBMessage.ShowError(exc.Message, exc);
				}
			}
			else
				return false;
			#endregion

			// The flag reports errors collected during generation; the early exits above return
			// false without consulting it.
			return m_isBuildError;
		}

		private void GenerateWord(OutputWord outWord)
		{
			// Nothing is generated, and nothing is logged here, when CheckParameters rejects the
			// output.
			if (CheckParameters(outWord))
			{
				#region On Load Configuration and Pre Load Template Events
				bool exec = true;
				// Handlers may change the configurator path or set exec to false to cancel the
				// build before the template is copied.
				outWord.RaiseOnLoadConfigurationEvent(ref m_configuratorFilePath, ref exec);
				if (!exec)
					return;

				try
				{
					string filePath = outWord.FilePath;
					// Handlers may redirect the template path; the new value is written back so
					// the copy below uses it.
					outWord.RaiseOnPreLoadTemplateEvent(ref filePath);
					outWord.FilePath = filePath;
					#endregion

					#region Copy del file di word
					// The output is named after the output's Name, so a later run with the same
					// name overwrites it, because File.Copy is called with overwrite set to true.
					string finalWordFile = Path.Combine(m_destinationPath, outWord.Name + ".doc");
					try
					{
						File.Copy(outWord.FilePath, finalWordFile, true);
					}
					catch
					{
						Log(outWord, String.Format(OfficeDriver.Resources.ResourceStrings.CannotCopyTemplate, finalWordFile), LogMessageType.Error);
					}
					#endregion

					#region Elaborazione dei campi
					// The copy is opened for editing; every change below stays in this package
					// until Save and Close.
					WordDocument = WordprocessingDocument.Open(finalWordFile, true);
					if (WordDocument != null)
					{
						// Missing standard styles are added before any field is inserted.
						ModifyTemplate(WordDocument);

						// Fields are applied in list order, and each positioned insert changes the
						// body's child count, so an earlier field can shift where a later
						// LinePosition lands.
						foreach (IGenericOutputField field in outWord.OutputFields)
						{
							if (field.FieldType == FieldTypeEnum.WordLine)
							{
								WordLineField wordLineField = (WordLineField)field;
								SetTextInWord(outWord, wordLineField);
							}
							else if (field.FieldType == FieldTypeEnum.WordImage)
							{
								WordImageField wordImageField = (WordImageField)field;
								SetImageInWord(outWord, wordImageField);
							}
							else if (field.FieldType == FieldTypeEnum.WordTable)
							{
								WordTableField wordTableField = (WordTableField)field;
								SetTableInWord(outWord, wordTableField);
							}
						}

						// Content controls are filled after the body edits, working on the custom
						// XML parts instead of the body.
						SetContentControl(outWord);

						WordDocument.MainDocumentPart.Document.Save();
						//Close wordDocument
						WordDocument.Close();
					}
					#endregion
				}
				catch (Exception exc)
				{
					KBMessage.ShowError(exc.Message, exc);
				}

				// The End message is logged even when an exception was caught above.
				Log(outWord, OfficeDriver.Resources.ResourceStrings.End, LogMessageType.Information);
			}
		}

		private void SetTextInWord(OutputWord outWord, WordLineField wordLineField)
		{
			try
			{
				// The new paragraph is wrapped in a new Body element, and that element is what
				// goes into the document body.
				DocumentFormat.OpenXml.Wordprocessing.Body yourBody = new DocumentFormat.OpenXml.Wordprocessing.Body();

				// Create paragraph with content.
				DocumentFormat.OpenXml.Wordprocessing.Paragraph paragraph = new DocumentFormat.OpenXml.Wordprocessing.Paragraph();
				DocumentFormat.OpenXml.Wordprocessing.Run run = new DocumentFormat.OpenXml.Wordprocessing.Run();
				DocumentFormat.OpenXml.Wordprocessing.RunProperties runProperties = new DocumentFormat.OpenXml.Wordprocessing.RunProperties();

				// An empty Font leaves the run font unset, so the template's own font applies.
				if (wordLineField.Font.Length > 0)
					runProperties.Append(new DocumentFormat.OpenXml.Wordprocessing.RunFonts()
					{
						Ascii = wordLineField.Font
					});
				// Word stores these sizes in half-points, so a FontSize of 24 gives 12 pt text;
				// the complex-script size is set as well.
				if (wordLineField.FontSize > 0)
				{
					runProperties.Append(new DocumentFormat.OpenXml.Wordprocessing.FontSizeComplexScript()
					{
						Val = wordLineField.FontSize.ToString()
					});
					runProperties.Append(new DocumentFormat.OpenXml.Wordprocessing.FontSize()
					{
						Val = wordLineField.FontSize.ToString()
					});
				}
				// Color is used as given, as a Word colour value.
				if (wordLineField.Color.Length > 0)
					runProperties.Append(new DocumentFormat.OpenXml.Wordprocessing.Color()
					{
						Val = wordLineField.Color
					});

				run.Append(runProperties);
				run.Append(new DocumentFormat.OpenXml.Wordprocessing.Text(wordLineField.ValueAsType));
				paragraph.Append(run);
				yourBody.Append(paragraph);

				// Insertion needs 0 < LinePosition < number of body children. With 5 children,
				// position 3 puts the element at index 3, before the fourth child, while 0, 5 or
				// anything larger appends it at the end.
				if (wordLineField.LinePosition > 0 && wordLineField.LinePosition < WordDocument.MainDocumentPart.Document.Body.Count())
					WordDocument.MainDocumentPart.Document.Body.InsertAt(yourBody, wordLineField.LinePosition);
				else
					WordDocument.MainDocumentPart.Document.Body.Append(yourBody);
			}
			catch (Exception ex)
			{
				// Any failure while building or inserting the line is logged, and the remaining
				// fields are still processed.
				Log(outWord, OfficeDriver.Resources.ResourceStrings.CannotInsertLineInTemplate, LogMessageType.Error);
			}
		}

		private void SetImageInWord(OutputWord outWord, WordImageField wordImageField)
		{
			try
			{
				// A missing image file is logged and skipped without adding an image part.
				if (!File.Exists(wordImageField.FilePath))
				{
					Log(outWord, OfficeDriver.Resources.ResourceStrings.FileNotExist + wordImageField.FilePath, LogMessageType.Error);
					return;
				}

				// The lower-cased extension picks the image part type; only .jpg, .bmp, .gif,
				// .tiff and .png are accepted.
				string contentType = Path.GetExtension(wordImageField.FilePath).ToLower();

				DocumentFormat.OpenXml.Packaging.ImagePart imagePart;
				if (contentType == ".jpg")
					imagePart = WordDocument.MainDocumentPart.AddImagePart(ImagePartType.Jpeg);
				else if (contentType == ".bmp")
					imagePart = WordDocument.MainDocumentPart.AddImagePart(ImagePartType.Bmp);
				else if (contentType == ".gif")
					imagePart = WordDocument.MainDocumentPart.AddImagePart(ImagePartType.Gif);
				else if (contentType == ".tiff")
					imagePart = WordDocument.MainDocumentPart.AddImagePart(ImagePartType.Tiff);
				else if (contentType == ".png")
					imagePart = WordDocument.MainDocumentPart.AddImagePart(ImagePartType.Png);
				else
				{
					// Any other extension, for example ".jpeg", is logged with the missing-file
					// message and skipped.
					Log(outWord, OfficeDriver.Resources.ResourceStrings.FileNotExist + wordImageField.FilePath, LogMessageType.Error);
					return;
				}

				// FeedData copies the file into the image part, and the using block closes the
				// file afterwards.
				using (FileStream stream = new FileStream(wordImageField.FilePath, FileMode.Open))
					imagePart.FeedData(stream);

				// The relationship id links the VML image data to the image part just added to the
				// main part.
				string relationShipId = WordDocument.MainDocumentPart.GetIdOfPart(imagePart);
				V.ImageData imageData = new V.ImageData()
				{
					RelationshipId = new StringValue(relationShipId)
				};

				// Size goes into a CSS-like VML style, so SizeX 200 and SizeY 100 give
				// "width:200px;height:100px".
				V.Shape shape = new V.Shape(imageData)
				{
					Style = new StringValue(String.Format("width:{0}px;height:{1}px", wordImageField.SizeX, wordImageField.SizeY)),
				};

				DocumentFormat.OpenXml.Wordprocessing.Picture picture = new DocumentFormat.OpenXml.Wordprocessing.Picture(shape);
				DocumentFormat.OpenXml.Wordprocessing.Run run = new DocumentFormat.OpenXml.Wordprocessing.Run(picture);
				DocumentFormat.OpenXml.Wordprocessing.Body yourBody = new DocumentFormat.OpenXml.Wordprocessing.Body();
				DocumentFormat.OpenXml.Wordprocessing.Paragraph paragraph = new DocumentFormat.OpenXml.Wordprocessing.Paragraph();
				paragraph.Append(run);
				yourBody.Append(paragraph);

				// Uses the same position rule as text lines: a position between 1 and the body
				// child count minus 1 inserts, anything else appends.
				if (wordImageField.LinePosition > 0 && wordImageField.LinePosition < WordDocument.MainDocumentPart.Document.Body.Count())
					WordDocument.MainDocumentPart.Document.Body.InsertAt(yourBody, wordImageField.LinePosition);
				else
					WordDocument.MainDocumentPart.Document.Body.Append(yourBody);
			}
			catch (Exception ex)
			{
				Log(outWord, OfficeDriver.Resources.ResourceStrings.CannotInsertLineInTemplate, LogMessageType.Error);
			}
		}

		private void SetTableInWord(OutputWord outWord, WordTableField wordTableField)
		{
			try
			{
				// The position check chooses between insert and append; within each branch the
				// source is chosen the same way.
				if (wordTableField.LinePosition > 0 && wordTableField.LinePosition < WordDocument.MainDocumentPart.Document.Body.Count())
				{
					// A populated in-memory Table takes precedence over FilePath.
					if (wordTableField.Table != null && wordTableField.Table.Rows.Count > 0)
						WordDocument.MainDocumentPart.Document.Body.InsertAt(BuildSimpleTable(wordTableField.Table, wordTableField.CellWidth, wordTableField.BorderSize,
							wordTableField.X, wordTableField.Y, wordTableField.Color1, wordTableField.Color2, wordTableField.IsAlternating, wordTableField.Style, wordTableField.Width), wordTableField.LinePosition);
					else if (wordTableField.FilePath.Length > 0 && File.Exists(wordTableField.FilePath))
					{
						// A schema is read from the same file before the data, so columns and
						// types are defined before the rows load.
						DataTable dtTable = new DataTable("Fields");
						dtTable.ReadXmlSchema(wordTableField.FilePath);
						dtTable.ReadXml(wordTableField.FilePath);

						WordDocument.MainDocumentPart.Document.Body.InsertAt(BuildSimpleTable(dtTable,
							wordTableField.CellWidth, wordTableField.BorderSize, wordTableField.X, wordTableField.Y, wordTableField.Color1, wordTableField.Color2, wordTableField.IsAlternating,
							wordTableField.Style, wordTableField.Width), wordTableField.LinePosition);
					}
				}
				else
				{
					// When neither a populated Table nor an existing file is given, nothing is
					// inserted and nothing is logged.
					if (wordTableField.Table != null && wordTableField.Table.Rows.Count > 0)
						WordDocument.MainDocumentPart.Document.Body.Append(BuildSimpleTable(wordTableField.Table, wordTableField.CellWidth, wordTableField.BorderSize,
							wordTableField.X, wordTableField.Y, wordTableField.Color1, wordTableField.Color2, wordTableField.IsAlternating, wordTableField.Style, wordTableField.Width));
					else if (wordTableField.FilePath.Length > 0 && File.Exists(wordTableField.FilePath))
					{
						DataTable dtTable = new DataTable("Fields");
						dtTable.ReadXmlSchema(wordTableField.FilePath);
						dtTable.ReadXml(wordTableField.FilePath);

						WordDocument.MainDocumentPart.Document.Body.Append(BuildSimpleTable(dtTable,
							wordTableField.CellWidth, wordTableField.BorderSize, wordTableField.X, wordTableField.Y, wordTableField.Color1, wordTableField.Color2, wordTableField.IsAlternating,
							wordTableField.Style, wordTableField.Width));
					}
				}
			}
			catch (Exception ex)
			{
				// Failures from table building or from reading the XML file are logged under the
				// list-insert message.
				Log(outWord, OfficeDriver.Resources.ResourceStrings.CannotInsertListInTemplate, LogMessageType.Error);
			}
		}

		private void SetContentControl(OutputWord outWord)
		{
			try
			{
				// Every custom XML part is searched, so a field name found in several parts is
				// written in each one.
				foreach (CustomXmlPart xmlPart in WordDocument.MainDocumentPart.CustomXmlParts)
				{
					System.Xml.XmlDocument xmlControl = new System.Xml.XmlDocument();
					// A null resolver stops the XML load from resolving external entities or DTDs.
					xmlControl.XmlResolver = null;
					xmlControl.Load(xmlPart.GetStream());

					foreach (WordContentField wordContentField in outWord.GetFields(FieldTypeEnum.WordContent))
					{
						// Matching is by element tag name, and only the first matching element of
						// each part is updated.
						XmlNodeList nodeList = xmlControl.GetElementsByTagName(wordContentField.Name);

						if (nodeList != null && nodeList.Count > 0)
						{
							//get value
							string value = wordContentField.ValueAsType == null ? "" : wordContentField.ValueAsType.ToString();
							// Handlers can rewrite the value for this content control before it is
							// stored.
							outWord.RaiseOnModifyContentControlEvent(wordContentField.Name, ref value);
							//set value
							nodeList.Item(0).InnerText = value;
						}
					}

					foreach (WordContentImageField wordContentImageField in outWord.GetFields(FieldTypeEnum.WordContentImage))
					{
						XmlNodeList nodeList = xmlControl.GetElementsByTagName(wordContentImageField.Name);

						if (nodeList != null && nodeList.Count > 0)
						{
							string strImgPath = wordContentImageField.FilePath;
							// Handlers can change the image path; an empty result skips the field
							// without logging.
							outWord.RaiseOnModifyContentControlEvent(wordContentImageField.Name, ref strImgPath);

							if (!string.IsNullOrEmpty(strImgPath))
							{
								if (File.Exists(strImgPath))
								{
									Image img = null;
									// The file is decoded as a bitmap and re-encoded in the format
									// chosen by its extension, so the stored bytes match that
									// format.
									img = new Bitmap(strImgPath);

									string contentType = Path.GetExtension(strImgPath).ToLower();
									string elementText;
									if (contentType == ".jpg")
										elementText = Convert.ToBase64String(ImageToByteArray(img, ImageFormat.Jpeg));
									else if (contentType == ".bmp")
										elementText = Convert.ToBase64String(ImageToByteArray(img, ImageFormat.Bmp));
									else if (contentType == ".gif")
										elementText = Convert.ToBase64String(ImageToByteArray(img, ImageFormat.Gif));
									else if (contentType == ".tiff")
										elementText = Convert.ToBase64String(ImageToByteArray(img, ImageFormat.Tiff));
									else if (contentType == ".png")
										elementText = Convert.ToBase64String(ImageToByteArray(img, ImageFormat.Png));
									else
									{
										Log(outWord, OfficeDriver.Resources.ResourceStrings.FileNotExist + strImgPath, LogMessageType.Error);
										// An unsupported extension skips only this field; the loop
										// goes on with the next image field.
										continue;
									}

									// Content-control images are stored as base64 text in the
									// bound XML element.
									nodeList.Item(0).InnerText = elementText;
								}
								else
									Log(outWord, OfficeDriver.Resources.ResourceStrings.FileNotExist + strImgPath, LogMessageType.Error);
							}

						}
					}

					// FileMode.Create replaces the part's content, so the saved XML replaces the
					// old content.
					xmlControl.Save(xmlPart.GetStream(FileMode.Create, FileAccess.ReadWrite));
					xmlControl.Load(xmlPart.GetStream());
				}
			}
			catch (Exception ex)
			{
				Log(outWord, OfficeDriver.Resources.ResourceStrings.CannotInsertListInTemplate, LogMessageType.Error);
			}
		}

		#endregion

		#region Private Functions

		/// <summary>
		/// Builds a table whose first row holds the column names and whose following rows hold the
		/// values, one cell per column; the caller inserts it into the body.
		/// </summary>
		private DocumentFormat.OpenXml.Wordprocessing.Table BuildSimpleTable(DataTable dataSource, int cellWidth, int borderSize, int x, int y, string color1, string color2, bool isAlternating, string tableStyleId, int width)
		{
			DocumentFormat.OpenXml.Wordprocessing.Table table = new DocumentFormat.OpenXml.Wordprocessing.Table();
			// A non-empty style id makes the table use that style, so manual borders and cell
			// shading are left out.
			bool usePredefinedStyle = !String.IsNullOrEmpty(tableStyleId);

			////------Border--------  
			//more info:  
			//http://www.schemacentral.com/sc/ooxml/t-w_CT_TblBorders.html  
			//http://www.schemacentral.com/sc/ooxml/t-w_CT_TblPrBase.html  
			//Style might give better visual result than manual borders  

			#region Formatting
			DocumentFormat.OpenXml.Wordprocessing.TableProperties properties = new DocumentFormat.OpenXml.Wordprocessing.TableProperties();
			if (usePredefinedStyle)
				properties.Append(new DocumentFormat.OpenXml.Wordprocessing.TableStyle() { Val = tableStyleId });

			// Word measures border width in eighths of a point, so a borderSize of 8 draws 1 pt
			// single lines on every outer and inner edge.
			if (!usePredefinedStyle)
				properties.Append(new DocumentFormat.OpenXml.Wordprocessing.TableBorders(
						new DocumentFormat.OpenXml.Wordprocessing.TopBorder()
						{
							Val = new DocumentFormat.OpenXml.EnumValue<DocumentFormat.OpenXml.Wordprocessing.BorderValues>(DocumentFormat.OpenXml.Wordprocessing.BorderValues.Single),
							Size = Convert.ToUInt32(borderSize)
						},
						new DocumentFormat.OpenXml.Wordprocessing.BottomBorder()
						{
							Val = new DocumentFormat.OpenXml.EnumValue<DocumentFormat.OpenXml.Wordprocessing.BorderValues>(DocumentFormat.OpenXml.Wordprocessing.BorderValues.Single),
							Size = Convert.ToUInt32(borderSize)
						},
						new DocumentFormat.OpenXml.Wordprocessing.LeftBorder()
						{
							Val = new DocumentFormat.OpenXml.EnumValue<DocumentFormat.OpenXml.Wordprocessing.BorderValues>(DocumentFormat.OpenXml.Wordprocessing.BorderValues.Single),
							Size = Convert.ToUInt32(borderSize)
						},
						new DocumentFormat.OpenXml.Wordprocessing.RightBorder()
						{
							Val = new DocumentFormat.OpenXml.EnumValue<DocumentFormat.OpenXml.Wordprocessing.BorderValues>(DocumentFormat.OpenXml.Wordprocessing.BorderValues.Single),
							Size = Convert.ToUInt32(borderSize)
						},
						new DocumentFormat.OpenXml.Wordprocessing.InsideHorizontalBorder()
						{
							Val = new DocumentFormat.OpenXml.EnumValue<DocumentFormat.OpenXml.Wordprocessing.BorderValues>(DocumentFormat.OpenXml.Wordprocessing.BorderValues.Single),
							Size = Convert.ToUInt32(borderSize)
						},
						new DocumentFormat.OpenXml.Wordprocessing.InsideVerticalBorder()
						{
							Val = new DocumentFormat.OpenXml.EnumValue<DocumentFormat.OpenXml.Wordprocessing.BorderValues>(DocumentFormat.OpenXml.Wordprocessing.BorderValues.Single),
							Size = Convert.ToUInt32(borderSize)
						}));

			// Floating position is set only when x or y is positive; otherwise the table stays in
			// the text flow.
			if (x > 0 || y > 0)
			{
				properties.TablePositionProperties = new DocumentFormat.OpenXml.Wordprocessing.TablePositionProperties();
				properties.TablePositionProperties.TablePositionX = x;
				properties.TablePositionProperties.TablePositionY = y;
			}

			// The width type is always Auto, whatever width value is passed.
			properties.TableWidth = new DocumentFormat.OpenXml.Wordprocessing.TableWidth() { Width = width.ToString(), Type = DocumentFormat.OpenXml.Wordprocessing.TableWidthUnitValues.Auto };

			table.AppendChild(properties);
			#endregion

			#region Preparo l'intestazione
			int i = 0;
			DocumentFormat.OpenXml.Wordprocessing.TableRow tableRow = new DocumentFormat.OpenXml.Wordprocessing.TableRow();
			// Header cells are filled with color2, the same colour that alternating rows use.
			foreach (DataColumn column in dataSource.Columns)
				SetDataInCell(color2, column.ColumnName, cellWidth, usePredefinedStyle, tableRow);

			table.Append(tableRow);
			#endregion

			#region Riempimento dati
			string rowColor;
			foreach (DataRow row in dataSource.Rows)
			{
				tableRow = new DocumentFormat.OpenXml.Wordprocessing.TableRow();
				foreach (DataColumn column in dataSource.Columns)
				{
					rowColor = color1;
					// i counts data rows from 0, and rows for which IsEven(i) returns true get
					// color2 when alternation is on; the header does not advance i.
					if (isAlternating && UtilityFunctions.IsEven(i) == true)
						rowColor = color2;

					// Every value goes through ToString, so DBNull gives empty text.
					string valore = row[column.Ordinal].ToString();
					SetDataInCell(rowColor, valore, cellWidth, usePredefinedStyle, tableRow);
				}
				i++;

				table.Append(tableRow);
			}
			#endregion

			return table;
		}

		/// <summary>
		/// Appends one single-paragraph text cell to tableRow.
		/// </summary>
		private void SetDataInCell(string colore, string value, int cellWidth, bool usePredefinedStyle, DocumentFormat.OpenXml.Wordprocessing.TableRow tableRow)
		{
			#region Definisco la cella
			DocumentFormat.OpenXml.Wordprocessing.TableCell tableCellHead = new DocumentFormat.OpenXml.Wordprocessing.TableCell();
			DocumentFormat.OpenXml.Wordprocessing.TableCellProperties tableCellPropertiesHead = new DocumentFormat.OpenXml.Wordprocessing.TableCellProperties();
			// Cell width is in Dxa (twentieths of a point), so 1440 gives a one-inch column; a
			// cellWidth of 0 or less leaves the width to Word.
			if (cellWidth > 0)
				tableCellPropertiesHead.Append(new DocumentFormat.OpenXml.Wordprocessing.TableCellWidth() { Type = DocumentFormat.OpenXml.Wordprocessing.TableWidthUnitValues.Dxa, Width = cellWidth.ToString() });

			// Clear shading with this fill gives the cell background; a table style supplies it
			// instead.
			if (!usePredefinedStyle)
				tableCellPropertiesHead.Append(new DocumentFormat.OpenXml.Wordprocessing.Shading() { Val = DocumentFormat.OpenXml.Wordprocessing.ShadingPatternValues.Clear, Color = "auto", Fill = colore });

			tableCellHead.Append(tableCellPropertiesHead);

			tableCellHead.Append(
				new DocumentFormat.OpenXml.Wordprocessing.Paragraph(
					new DocumentFormat.OpenXml.Wordprocessing.Run(
						new DocumentFormat.OpenXml.Wordprocessing.Text(value)))
			);
			#endregion

			tableRow.Append(tableCellHead);
		}

		/// <summary>
		/// Encodes the image into a memory buffer in the requested format and returns the bytes.
		/// </summary>
		private static byte[] ImageToByteArray(Image imageIn, ImageFormat format)
		{
			using (var ms = new MemoryStream())
			{
				imageIn.Save(ms, format);
				return ms.ToArray();
			}
		}

		/// <summary>
		/// Adds to the document every style from the embedded styles document whose StyleId the
		/// document lacks; styles it already has are never changed.
		/// </summary>
		private void ModifyTemplate(WordprocessingDocument doc)
		{
			//http://stackoverflow.com/questions/4119716/openxml-create-a-style-to-add-to-a-document

			Uri oUri = new Uri("pack://application:,,,/OfficeDriver;component/Word/OpenXML/Styles.docx", UriKind.Absolute);
			// The resource is loaded with the WPF resource API and opened read-only, so it serves
			// only as a source of style definitions.
			System.Windows.Resources.StreamResourceInfo sInfo = System.Windows.Application.GetResourceStream(oUri);
			using (WordprocessingDocument oDoc = WordprocessingDocument.Open(sInfo.Stream, false))
			{
				//recupero il set di stili predefiniti
				DocumentFormat.OpenXml.Wordprocessing.Styles defaultStyles = oDoc.MainDocumentPart.StyleDefinitionsPart.Styles;

				// Each default style is compared by StyleId against the document's current styles,
				// so a style added earlier in this loop also counts as present.
				foreach (var style in defaultStyles.Elements<DocumentFormat.OpenXml.Wordprocessing.Style>())
				{
					//ottengo tutti gli stili inseriti nel template
					if (doc.MainDocumentPart.StyleDefinitionsPart.Styles.Elements<DocumentFormat.OpenXml.Wordprocessing.Style>().Where(p => p.StyleId.Value == style.StyleId.Value).Count() == 0)
					{
						//se non esiste lo stile tra quelli inseriti nel template
						//se non esiste in quelli inseriti nel template, lo aggiungo
						DocumentFormat.OpenXml.Wordprocessing.Style newStyle = new DocumentFormat.OpenXml.Wordprocessing.Style(style.OuterXml);
						// The new style is built from the source style's OuterXml, so the element
						// added belongs to the target document and is separate from the read-only
						// resource.
						doc.MainDocumentPart.StyleDefinitionsPart.Styles.Append(newStyle);
					}
				}

				// Saving the styles part keeps the added styles when the main document is saved
				// later.
				doc.MainDocumentPart.StyleDefinitionsPart.Styles.Save();
			}
		}


		/// <summary>
		/// Reads the styles part of a Word package stream into an XDocument, returning null when
		/// the package has no styles part.
		/// </summary>
		private XDocument GetWordStylesDocument(Stream fs)
		{
			XDocument sXdoc = null;
			using (WordprocessingDocument doc = WordprocessingDocument.Open(fs, false))
			{
				MainDocumentPart m = doc.MainDocumentPart;
				StyleDefinitionsPart s = m.GetPartsOfType<StyleDefinitionsPart>().FirstOrDefault();
				if (s != null)
				{
					using (XmlReader xr = XmlReader.Create(s.GetStream(FileMode.Open, FileAccess.Read)))
						sXdoc = XDocument.Load(xr);
				}
			}
			return sXdoc;
		}

		/// <summary>
		/// Overwrites the styles part with newStyles, truncating it first; the call does nothing
		/// when the document has no styles part.
		/// </summary>
		public void WDReplaceStyles(WordprocessingDocument doc, XDocument newStyles)
		{
			MainDocumentPart m = doc.MainDocumentPart;
			StyleDefinitionsPart s = m.GetPartsOfType<StyleDefinitionsPart>().FirstOrDefault();
			if (s != null)
			{
				using (StreamWriter writer = new StreamWriter(s.GetStream(FileMode.Create, FileAccess.Write)))
					newStyles.Save(writer);
			}
		}

		#endregion


		/// <summary>
		/// Releases the open document and clears the log; the log fields are null afterwards, so
		/// logging must not happen after disposal.
		/// </summary>
		public void Dispose()
		{
			if (WordDocument != null)
				WordDocument.Dispose();

			m_log = null;
			m_logArray.Clear();
			m_logArray = null;
		}
	}
}
