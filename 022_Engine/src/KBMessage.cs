/*
 * Shows user messages in one of two ways, chosen by TrustDetection. When the process is not in
 * partial trust it uses the standard WPF MessageBox; otherwise it uses CustomMessageBox through
 * ShowCMSG. Both paths make the currently active window the dialog's owner when there is one. The
 * string overloads return the localized caption of the chosen button, so callers compare the
 * answer with Properties.Resources strings in either mode. The MessageBoxResult overload turns a
 * WPF button set into captions on the way in and turns the chosen caption back into a result on
 * the way out.
 */
using System;
using System.Collections.Generic;
using System.Windows;

namespace Engine
{
    /// <summary>
    /// A class used to display common messages to users.
    /// </summary>
    /// <remarks></remarks>
    public class KBMessage
    {
        /// <summary>
        /// Used to display a message, this method allows you to specific an exception to be included
        /// in the text of the message. 
        /// </summary>
        /// <param name="message"></param>
        /// <param name="title"></param>
        /// <param name="icon"></param>
        /// <param name="buttons"></param>
        /// <param name="ex"></param>
        /// <returns></returns>
        public static string Show( string message, string title, CustomMessageBox.CustomMessageBoxIconEnum icon, string[] buttons, Exception ex = null )
        {
            // Looked up before the trust check so both paths can parent the dialog to it; a null
            // owner just means the box opens unowned.
            Window Owner = UtilityFunctions.GetActiveWindow();

            if (TrustDetection._me.IsPartialTrust == false )
            {
                if ( ex != null ) 
                {
                    // The exception's full ToString text (type, message and stack trace) goes
                    // below a blank line; with a null exception the message is shown as given.
                    message += Environment.NewLine + Environment.NewLine + ex.ToString();
                }

                // Convert these styles to MessageBoxImage
                var customBoxImage = MessageBoxImage.None;
                // Maps the custom icon set onto MessageBoxImage: Error to Hand, Question to
                // Question, Warning to Exclamation, and any other value to no icon. The
                // MessageBoxResult overload of Show applies the reverse mapping.
                switch (icon)
                {
                    case CustomMessageBox.CustomMessageBoxIconEnum.Error:
                        customBoxImage = MessageBoxImage.Hand;
                        break;
                    case CustomMessageBox.CustomMessageBoxIconEnum.Question:
                        customBoxImage = MessageBoxImage.Question;
                        break;
                    case CustomMessageBox.CustomMessageBoxIconEnum.Warning:
                        customBoxImage = MessageBoxImage.Exclamation;
                        break;
                    default:
                        customBoxImage = MessageBoxImage.None;
                        break;
                }

                // Turns the captions into the WPF button set that shows them, the reverse of the
                // mapping in the MessageBoxResult overload; captions without Yes or Cancel show OK.
                var customBoxButtons = MessageBoxButton.OK;
                if (Array.IndexOf(buttons, Properties.Resources.Yes) >= 0)
                    customBoxButtons = Array.IndexOf(buttons, Properties.Resources.Cancel) >= 0 ? MessageBoxButton.YesNoCancel : MessageBoxButton.YesNo;
                else if (Array.IndexOf(buttons, Properties.Resources.Cancel) >= 0)
                    customBoxButtons = MessageBoxButton.OKCancel;

                MessageBoxResult result = MessageBoxResult.None;
                if (Owner != null)
                {
                    result = MessageBox.Show(Owner, message, Properties.Resources.AppName, customBoxButtons, customBoxImage, MessageBoxResult.OK);
                }
                else
                {
                    result = MessageBox.Show(message, Properties.Resources.AppName, customBoxButtons, customBoxImage, MessageBoxResult.OK);
                }


                // Turns the WPF result back into the localized caption so this branch answers in
                // the same form as CustomMessageBox; for example MessageBoxResult.OK becomes
                // Properties.Resources.OK.
                switch (result)
                {
                    case MessageBoxResult.OK:
                        return Properties.Resources.OK;
                    case MessageBoxResult.Cancel:
                        return Properties.Resources.Cancel;
                    case MessageBoxResult.None:
                        break;
                    case MessageBoxResult.Yes:
                        return Properties.Resources.Yes;
                    case MessageBoxResult.No:
                        return Properties.Resources.No;
                    default:
                        break;
                }

                // Reached for MessageBoxResult.None and for any result not listed above.
                return "";
            }
            else
            {
                // In partial trust the message, title, button captions and exception all go to the
                // custom dialog, and its answer is returned unchanged.
                return ShowCMSG(message, title, icon, buttons, ex);                       
            }            
        }

        /// <summary>
        /// Builds and shows a CustomMessageBox modally; its ShowDialog returns a string, which is
        /// passed straight back to the caller.
        /// </summary>
        private static string ShowCMSG(string message, string title, CustomMessageBox.CustomMessageBoxIconEnum icon, string[] buttons, Exception ex)
        {
            Window Owner = UtilityFunctions.GetActiveWindow();

            CustomMessageBox CMSG = new CustomMessageBox(message, title, icon, buttons, ex);

            if (Owner != null)
            {
                CMSG.Owner = Owner;
            }

            return CMSG.ShowDialog();
        }

        /// <summary>
        /// Used to display an error message to users, this method gives you the ability to 
        /// specify the exception that caused this error. 
        /// </summary>
        /// <param name="message"></param>
        /// <param name="buttons"></param>
        /// <param name="ex"></param>
        /// <returns></returns>
        public static string ShowError( string message, string[] buttons, Exception ex )
        {
            // Uses the Warning icon and the app name as the title; the answer is a button caption
            // as returned by Show.
            return Show( message, Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Warning, buttons, ex ); 
        }


        /// <summary>
        /// Used to display an error message to users, this method allows you to specify an exception
        /// that caused this error which will be added to the message text. 
        /// </summary>
        /// <param name="message"></param>
        /// <param name="ex"></param>
        /// <returns></returns>
        public static string ShowError(string message, Exception ex = null)
        {
            // Offers a single localized OK caption as the only button.
            return Show(message, Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Warning, new string[] { Properties.Resources.OK }, ex);
        }

        /// <summary>
        /// Show an information message
        /// </summary>
        /// <param name="message"></param>
        /// <returns></returns>
        public static string Show( string message )
        {
            // Plain information message: no icon, no exception, one OK caption.
            return Show(message, Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.None, new string[] { Properties.Resources.OK}, null) ;
        }


        /// <summary>
        /// Keeps the WPF MessageBox contract for callers that work with MessageBoxButton and
        /// MessageBoxResult. In full trust the values pass straight through to MessageBox.Show; in
        /// partial trust they are translated to and from the custom dialog's captions.
        /// </summary>
        public static MessageBoxResult Show(string message, string title, MessageBoxImage img, MessageBoxButton btns)
        {
            Window Owner = UtilityFunctions.GetActiveWindow();

            if (TrustDetection._me.IsPartialTrust == false)
            {
                MessageBoxResult result;
                if (Owner != null)
                {
                    result = MessageBox.Show(Owner, message, Properties.Resources.AppName, btns, img);
                }
                else
                {
                    result = MessageBox.Show(message, Properties.Resources.AppName, btns, img);
                }

                return result;

              
            }
            else
            {
                // Turns the WPF button set into localized captions in the order the dialog shows
                // them; an unrecognised value falls back to a single OK.
                List<string> buttons = new List<string>();
                switch (btns)
                {
                    case MessageBoxButton.OK:
                        buttons.Add(Properties.Resources.OK);
                      
                        break;
                    case MessageBoxButton.OKCancel:
                        buttons.Add(Properties.Resources.OK);
                        buttons.Add(Properties.Resources.Cancel);
                        break;
                    case MessageBoxButton.YesNoCancel:
                        buttons.Add(Properties.Resources.Yes);
                        buttons.Add(Properties.Resources.No);
                        buttons.Add(Properties.Resources.Cancel);
                        break;
                    case MessageBoxButton.YesNo:
                        buttons.Add(Properties.Resources.Yes);
                        buttons.Add(Properties.Resources.No);
                        break;
                    default:
                        buttons.Add(Properties.Resources.OK);
                        break;
                }

                CustomMessageBox.CustomMessageBoxIconEnum icon = CustomMessageBox.CustomMessageBoxIconEnum.None;
                // Reverse of the icon mapping in the string-returning Show: Hand, Question and
                // Exclamation map across, and everything else shows no icon. MessageBoxImage.Error
                // and Warning share the values of Hand and Exclamation, so they map too.
                switch (img)
                {
                    case MessageBoxImage.Hand:
                        icon = CustomMessageBox.CustomMessageBoxIconEnum.Error;
                        break;
                    case MessageBoxImage.Question:
                        icon = CustomMessageBox.CustomMessageBoxIconEnum.Question;
                        break;
                    case MessageBoxImage.Exclamation:
                        icon = CustomMessageBox.CustomMessageBoxIconEnum.Warning;
                        break;
                    default:
                        icon = CustomMessageBox.CustomMessageBoxIconEnum.None;
                        break;
                }

                string r = ShowCMSG(message, title, icon, buttons.ToArray(), null); 

                // Maps the chosen caption back by string equality against the same resources used
                // to build the buttons. For example, with YesNo the captions are Yes then No;
                // picking No returns Properties.Resources.No, which yields MessageBoxResult.No.
                if (r == Properties.Resources.OK)
                {
                    return MessageBoxResult.OK;
                }
                else if (r == Properties.Resources.Cancel)
                {
                    return MessageBoxResult.Cancel;
                }
                else if (r == Properties.Resources.Yes)
                {
                    return MessageBoxResult.Yes;
                }
                else if (r == Properties.Resources.No)
                {
                    return MessageBoxResult.No;
                }

                // Any caption that matches none of the four, including null or an empty string, is
                // reported as OK.
                return MessageBoxResult.OK;
            }

           
        }
    }


}
