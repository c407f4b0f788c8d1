/*
 * Constants for the project and JPEG file types: each extension without a leading dot, and a
 * dialog filter in "label|pattern" form.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class FileExtensions
    {

        public const string MPCProject = "mpcx";
        public const string MPCProjectFilter = "MPC Project (*.mpcx)|*.mpcx";

        public const string JPG = "jpg";
        public const string JPGFilter = "JPEG (*.jpg)|*.jpg";
    }
}
