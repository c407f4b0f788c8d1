/*
 * Shows a standard WPF message box titled with the AppName resource. Outside a browser-hosted app,
 * the box is owned by the main window when one exists. Every overload funnels into the
 * three-argument Show, so the default buttons and icon are chosen there, and the caption arguments
 * are never used.
 */
using System.Linq;
using System.Windows;

namespace CalsaNex
{
    /// <summary>
    /// Custom Message Box where you don't have to pass a reference to the parent window.
    /// </summary>
    public class MPCMessageBox
    {
        /// <summary>
        /// The MessageBoxResult of this MessageBox. Ex IF(result == MessageBoxresult.Yes)
        /// </summary>
        public static MessageBoxResult Show(string msg, MessageBoxButton btn, MessageBoxImage icon)
        {
			// NOTE: In a Browser, calling MessageBox.Show with a valid parent hangs the app
			//       Therefore, in a Browser, I always display it like "MessageBox.Show(informationText);", (without specifing a parent)
			//           and that results in it being centered in the WindowsInternetExplorer(WIE) ApplicationWindow **centered on the Desktop**
			//       However, I explicitly do not want that behavior, I instead want it centered on the Monitor that the WIE window is on.
			//       Therefore, I am doing some unnecessary testing here to make sure the output it correct whether from the Browser or not.
            if (UtilityFunctions.IsXBAP())
            {
                // Browser-hosted case: no owner is passed, as the note above requires, and the
                // title is still the AppName resource.
                return MessageBox.Show(msg, Properties.Resources.AppName, btn, icon);
            }
            else
            {
                // MainWindow is null before a main window has been created or assigned, so this
                // branch uses the ownerless overload instead of passing a null owner.
                if (Application.Current.MainWindow == null)
                {
                    return MessageBox.Show(msg, Properties.Resources.AppName, btn, icon);
                }
                else
                {
                    // Passing the main window as owner makes the box modal to that window and
                    // positions it relative to that window rather than the desktop.
                    return MessageBox.Show(Application.Current.MainWindow, msg, Properties.Resources.AppName, btn, icon);
                }
            }
        }

        /// <summary>
        /// The MessageBoxResult of this MessageBox. Ex IF(result == MessageBoxresult.Yes)
        /// </summary>
        public static MessageBoxResult Show(string msg, string caption, MessageBoxButton btn, MessageBoxImage icon)
        {
            // The caption passed in is not forwarded; the title is always the AppName resource.
            return Show(msg, btn, icon);
        }

        /// <summary>
        /// The MessageBoxResult of this MessageBox. Ex IF(result == MessageBoxresult.Yes)
        /// </summary>
        public static MessageBoxResult Show(string msg, string caption, MessageBoxButton btn)
        {
            // No icon is shown, and the caption is again not used.
            return Show(msg, btn, MessageBoxImage.None);
        }

        /// <summary>
        /// The MessageBoxResult of this MessageBox. Ex IF(result == MessageBoxresult.Yes)
        /// </summary>
        public static MessageBoxResult Show(string msg, string caption)
        {
            // Shows a single OK button with no icon; the caption is not used.
            return Show(msg, MessageBoxButton.OK, MessageBoxImage.None);
        }

        /// <summary>
        /// The MessageBoxResult of this MessageBox. Ex IF(result == MessageBoxresult.Yes)
        /// </summary>
        public static MessageBoxResult Show(string msg)
        {
            // Shows a single OK button with no icon and the AppName title.
            return Show(msg, MessageBoxButton.OK, MessageBoxImage.None);
        }
    }
}
