/*
 * Groups file extensions for export formats, each with its leading dot. They are const, so their
 * values are compiled into every place that uses them.
 */
namespace InventorDriver
{
    internal class FileExtensions
    {
        #region FileConstants
        /// <summary>
        /// The mixed case is kept as written, so a case-sensitive comparison against ".catproduct"
        /// would not match.
        /// </summary>
        internal const string CatProductExtension = ".CATProduct";
        internal const string CatPartExtension = ".CATPart";
        internal const string JtExtension = ".jt";
        /// <summary>
        /// Parasolid has two entries here, binary and text, each with its own extension.
        /// </summary>
        internal const string ParasolidBinaryExtension = ".x_b";
        internal const string PdfExtension = ".pdf";
        internal const string ParasolidTextExtension = ".x_t";
        internal const string JpegExtension = ".jpg";
        internal const string XglExtension = ".xgl";
        internal const string ZglExtension = ".zgl";
        internal const string DwfxExtension = ".dwfx";
        internal const string DwfExtension = ".dwf";
        internal const string IgesExtension = ".igs";
        internal const string BmpExtension = ".bmp";
        internal const string GifExtension = ".gif";
        internal const string PngExtension = ".png";
        internal const string StlExtension = ".stl";
        internal const string StepExtension = ".step";
        internal const string SatExtension = ".sat";
        internal const string DwgExtension = ".dwg";
        internal const string DxfExtension = ".dxf";
        internal const string NeutralExtension = ".neu";
        internal const string GExtension = ".g";
        #endregion
    }
}
