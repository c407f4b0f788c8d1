/*
 * Stands in for the Actipro SyntaxEditor Windows Forms control (ActiproSoftware.SyntaxEditor.Net20)
 * that XRuleBuilder and CodeViewerDialog host in a WindowsFormsHost. It is a multi-line Windows
 * Forms text box: Document, Caret and SelectedView read and change its text, lines, caret and
 * selection. It has no colouring and no IntelliPrompt.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace ActiproSoftware.SyntaxEditor
{
    public class SyntaxEditor : TextBox
    {
        private readonly Document m_document;
        private readonly Caret m_caret;
        private readonly EditorView m_selectedView;

        public SyntaxEditor()
        {
            Multiline = true;
            AcceptsTab = true;
            AcceptsReturn = true;
            WordWrap = false;
            ScrollBars = ScrollBars.Both;
            Font = new Font(FontFamily.GenericMonospace, 10f);
            m_document = new Document(this);
            m_caret = new Caret(this);
            m_selectedView = new EditorView(this);
        }

        public Document Document
        {
            get { return m_document; }
        }

        public Caret Caret
        {
            get { return m_caret; }
        }

        public EditorView SelectedView
        {
            get { return m_selectedView; }
        }

        /// <summary>
        /// Zero-based number of the line that holds offset: the count of line feeds before it.
        /// </summary>
        internal int LineOfOffset(int offset)
        {
            string text = Text;
            int line = 0;
            for (int i = 0; i < offset && i < text.Length; i++)
            {
                if (text[i] == '\n')
                {
                    line++;
                }
            }
            return line;
        }
    }

    /// <summary>
    /// The text of the editor, with the header and footer text that surround it when it is parsed
    /// (they are not shown).
    /// </summary>
    public class Document
    {
        private readonly SyntaxEditor m_editor;

        internal Document(SyntaxEditor editor)
        {
            m_editor = editor;
            HeaderText = "";
            FooterText = "";
        }

        public string HeaderText { get; set; }

        public string FooterText { get; set; }

        public string Filename { get; set; }

        public SyntaxLanguage Language { get; set; }

        public object LanguageData { get; set; }

        public string Text
        {
            get { return m_editor.Text; }
            set { m_editor.Text = value; }
        }

        public bool ReadOnly
        {
            get { return m_editor.ReadOnly; }
            set { m_editor.ReadOnly = value; }
        }

        /// <summary>
        /// The lines of the current text; each line's range leaves out its line break.
        /// </summary>
        public DocumentLineCollection Lines
        {
            get
            {
                string text = m_editor.Text;
                List<DocumentLine> lines = new List<DocumentLine>();
                int start = 0;
                for (int i = 0; i <= text.Length; i++)
                {
                    if (i == text.Length || text[i] == '\n')
                    {
                        int end = (i > start && text[i - 1] == '\r') ? i - 1 : i;
                        lines.Add(new DocumentLine(new TextRange(start, end)));
                        start = i + 1;
                    }
                }
                return new DocumentLineCollection(lines);
            }
        }

        /// <summary>
        /// Replaces the text in range with text; the caret ends up after the new text.
        /// </summary>
        public void ReplaceText(DocumentModificationType type, TextRange range, string text)
        {
            m_editor.Select(range.StartOffset, range.EndOffset - range.StartOffset);
            m_editor.SelectedText = text;
        }
    }

    public class DocumentLineCollection
    {
        private readonly List<DocumentLine> m_lines;

        internal DocumentLineCollection(List<DocumentLine> lines)
        {
            m_lines = lines;
        }

        public int Count
        {
            get { return m_lines.Count; }
        }

        public DocumentLine this[int index]
        {
            get { return m_lines[index]; }
        }
    }

    public class DocumentLine
    {
        internal DocumentLine(TextRange textRange)
        {
            TextRange = textRange;
        }

        public TextRange TextRange { get; private set; }
    }

    public struct TextRange
    {
        public TextRange(int startOffset, int endOffset)
            : this()
        {
            StartOffset = startOffset;
            EndOffset = endOffset;
        }

        public int StartOffset { get; private set; }

        public int EndOffset { get; private set; }
    }

    public struct DocumentPosition
    {
        public DocumentPosition(int line, int character)
            : this()
        {
            Line = line;
            Character = character;
        }

        public int Line { get; private set; }

        public int Character { get; private set; }
    }

    public enum DocumentModificationType
    {
        AddInputSpecial
    }

    /// <summary>
    /// The caret: the end of the editor's selection.
    /// </summary>
    public class Caret
    {
        private const int TabSize = 4;
        private readonly SyntaxEditor m_editor;

        internal Caret(SyntaxEditor editor)
        {
            m_editor = editor;
        }

        public int Offset
        {
            get { return m_editor.SelectionStart + m_editor.SelectionLength; }
            set { m_editor.Select(value, 0); }
        }

        public DocumentPosition DocumentPosition
        {
            get
            {
                int offset = Offset;
                int lineStart = m_editor.Text.LastIndexOf('\n', Math.Max(offset - 1, 0), offset) + 1;
                return new DocumentPosition(m_editor.LineOfOffset(offset), offset - lineStart);
            }
        }

        /// <summary>
        /// The column the caret stands in, with tabs counted up to the next multiple of TabSize.
        /// </summary>
        public int CharacterColumn
        {
            get
            {
                string text = m_editor.Text;
                int offset = Offset;
                int column = 0;
                for (int i = offset - DocumentPosition.Character; i < offset; i++)
                {
                    column = (text[i] == '\t') ? (column / TabSize + 1) * TabSize : column + 1;
                }
                return column;
            }
        }
    }

    public class EditorView
    {
        private readonly SyntaxEditor m_editor;
        private readonly Selection m_selection;

        internal EditorView(SyntaxEditor editor)
        {
            m_editor = editor;
            m_selection = new Selection(editor);
        }

        public Selection Selection
        {
            get { return m_selection; }
        }

        /// <summary>
        /// Types ch over the selection, as a key press would.
        /// </summary>
        public void PerformInsertTyping(char ch)
        {
            m_editor.SelectedText = ch.ToString();
        }
    }

    public class Selection
    {
        private readonly SyntaxEditor m_editor;

        internal Selection(SyntaxEditor editor)
        {
            m_editor = editor;
        }

        public int StartOffset
        {
            get { return m_editor.SelectionStart; }
        }

        public int EndOffset
        {
            get { return m_editor.SelectionStart + m_editor.SelectionLength; }
        }

        public void SelectRange(TextRange textRange)
        {
            m_editor.Select(textRange.StartOffset, textRange.EndOffset - textRange.StartOffset);
            m_editor.ScrollToCaret();
        }
    }

    /// <summary>
    /// A language a document is coloured and parsed by.
    /// </summary>
    public abstract class SyntaxLanguage
    {
    }

    /// <summary>
    /// The shared background parser of the editors' documents; here no document is parsed, the
    /// service only keeps its started state.
    /// </summary>
    public static class SemanticParserService
    {
        public static bool IsRunning { get; private set; }

        public static void Start()
        {
            IsRunning = true;
        }

        public static void Stop()
        {
            IsRunning = false;
        }
    }
}
