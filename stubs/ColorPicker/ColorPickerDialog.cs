/*
 * Stands in for the colour picker dialog (Microsoft.Samples.CustomControls.ColorPickerDialog) that
 * XColorPicker and the colour output field open. No picker is shown: the dialog returns false, so
 * the callers keep their colour.
 */
using System.Windows.Media;

namespace Microsoft.Samples.CustomControls
{
    public class ColorPickerDialog
    {
        private Color m_startingColor;

        /// <summary>
        /// The colour the dialog starts from; it is also the selection until another is picked.
        /// </summary>
        public Color StartingColor
        {
            get { return m_startingColor; }
            set
            {
                m_startingColor = value;
                SelectedColor = value;
            }
        }

        public Color SelectedColor { get; private set; }

        /// <summary>
        /// Nothing is picked, so the result is false.
        /// </summary>
        public bool? ShowDialog()
        {
            return false;
        }
    }
}
