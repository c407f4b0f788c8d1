/*
 * Holds one template's output type and its Word and Excel output fields in nine typed lists, one
 * list per field kind. AllFields flattens those lists into a single IGenericOutputField list for
 * code that needs to treat every field alike. The class is marked Serializable, and the typed
 * lists are the stored data. AllFields is rebuilt on every read and is kept out of XML output.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;

namespace Engine
{
    /// <summary>
    /// Holds the Word and Excel output fields of an office template
    /// </summary>
    [Serializable]
    public class OfficeTemplate
    {
        private OutputType m_outputType;
        public OutputType OutputType
        {
            get { return m_outputType; }
            set { m_outputType = value; }
        }

        /// <summary>
        /// Each list starts empty rather than null, so AllFields and callers can enumerate it at
        /// once. If a setter assigns null, AllFields throws an ArgumentNullException from Select
        /// when it reaches that list.
        /// </summary>
        private List<WordContentField> m_wordContentFields = new List<WordContentField>();
        public List<WordContentField> WordContentFields
        {
            get { return m_wordContentFields; }
            set { m_wordContentFields = value; }
        }

        private List<WordContentImageField> m_wordContentImageFields = new List<WordContentImageField>();
        public List<WordContentImageField> WordContentImageFields
        {
            get { return m_wordContentImageFields; }
            set { m_wordContentImageFields = value; }
        }

        private List<WordImageField> m_wordImageFields = new List<WordImageField>();
        public List<WordImageField> WordImageFields
        {
            get { return m_wordImageFields; }
            set { m_wordImageFields = value; }
        }

        private List<WordLineField> m_wordLineFields = new List<WordLineField>();
        public List<WordLineField> WordLineFields
        {
            get { return m_wordLineFields; }
            set { m_wordLineFields = value; }
        }

        private List<WordTableField> m_wordTableFields = new List<WordTableField>();
        public List<WordTableField> WordTableFields
        {
            get { return m_wordTableFields; }
            set { m_wordTableFields = value; }
        }

        private List<ExcelCellField> m_excelCellFields = new List<ExcelCellField>();
        public List<ExcelCellField> ExcelCellFields
        {
            get { return m_excelCellFields; }
            set { m_excelCellFields = value; }
        }

        private List<ExcelImageField> m_excelImageFields = new List<ExcelImageField>();
        public List<ExcelImageField> ExcelImageFields
        {
            get { return m_excelImageFields; }
            set { m_excelImageFields = value; }
        }

        private List<ExcelSheetField> m_excelSheetFields = new List<ExcelSheetField>();
        public List<ExcelSheetField> ExcelSheetFields
        {
            get { return m_excelSheetFields; }
            set { m_excelSheetFields = value; }
        }

        private List<ExcelTableField> m_excelTableFields = new List<ExcelTableField>();
        public List<ExcelTableField> ExcelTableFields
        {
            get { return m_excelTableFields; }
            set { m_excelTableFields = value; }
        }

        /// <summary>
        /// XmlIgnore keeps the XML serializer from treating this computed list as data, because
        /// every field is already written through its typed list.
        /// </summary>
        [System.Xml.Serialization.XmlIgnore]
        public List<IGenericOutputField> AllFields
        {
            get
            {
                // A new list is built on every read, so adding or removing entries here leaves the
                // template unchanged. The entries are still the same field objects, so edits made
                // to them are seen by the template.
                List<IGenericOutputField> allFields = new List<IGenericOutputField>();
                // The order is fixed: the five Word kinds come first, then the four Excel kinds.
                // For example, two WordTableFields and one ExcelCellField give three entries, with
                // the two tables first.
                allFields.AddRange(WordContentFields.Select(f => (IGenericOutputField)f));
                allFields.AddRange(WordContentImageFields.Select(f => (IGenericOutputField)f));
                allFields.AddRange(WordImageFields.Select(f => (IGenericOutputField)f));
                allFields.AddRange(WordLineFields.Select(f => (IGenericOutputField)f));
                allFields.AddRange(WordTableFields.Select(f => (IGenericOutputField)f));
                allFields.AddRange(ExcelCellFields.Select(f => (IGenericOutputField)f));
                allFields.AddRange(ExcelImageFields.Select(f => (IGenericOutputField)f));
                allFields.AddRange(ExcelSheetFields.Select(f => (IGenericOutputField)f));
                allFields.AddRange(ExcelTableFields.Select(f => (IGenericOutputField)f));
                return allFields;
            }
        }
    }
}
