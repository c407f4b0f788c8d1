/*
 * Runs a modal dialog in one of two modes, chosen by the AddComponentCaller passed to the
 * constructor. One mode adds a configurator from a configuration file. The other adds a nested
 * component placed by three reference planes or axes in the main assembly and three in the
 * component, with optional alignment toggles and offsets. The constructor hides the controls the
 * mode does not use, fills the name box and wires every handler. Each edit to a required field
 * re-runs EnableOkButton, which decides whether OK is enabled, and Code turns the current control
 * values into one line of rule script each time it is read.
 */
using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Input;
using Microsoft.Win32;

namespace Engine
{
    public partial class AddComponentWndOld : Window
    {
        /// <summary>
        /// Mode set once by the constructor. Code, EnableOkButton and the file browser all branch
        /// on it, and a value other than the two handled gives an empty script and a browser with
        /// no filter.
        /// </summary>
        private AddComponentCaller m_caller;
        /// <summary>
        /// Holds the same list object the caller passed in, not a copy. GetConfNewName reads it
        /// when the constructor prefills the name box.
        /// </summary>
        private List<string> m_confNames;

        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="configuratorList">Existing configurator names.</param>

        public AddComponentWndOld(AddComponentCaller caller, ref List<string> configuratorList)
        {            
            // Merged before InitializeComponent so that resource references in the XAML can
            // resolve against the shared dictionary while the controls load.
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            this.DataContext = this;
            System.Diagnostics.Debug.Assert(configuratorList != null);
            m_caller = caller;      
            m_confNames = configuratorList;
            InitializeComponent();

            if (caller == AddComponentCaller.AddConfigurator)
            {
                // Read before the row is zeroed below. With the XAML's window height of 600 and
                // plane row of 360, the dialog shrinks to 600 - 360 - 40 = 200.
                double height = base.Height - m_groupRow.Height.Value - 40;
                m_groupMainModelRefPln.Visibility = Visibility.Collapsed;
                m_groupDistAlig.Visibility = Visibility.Collapsed;
                m_groupDynCompPln.Visibility = Visibility.Collapsed;
                m_groupRow.Height = new GridLength(0);
                // Equal minimum, current and maximum heights stop the window from being resized
                // vertically.
                this.MinHeight = height;  
                this.Height = height;     
                this.MaxHeight = height;
                this.Title = "Add Configurator";
                m_stackConfiguration.Visibility = Visibility.Collapsed;
                m_stackNewName.Visibility = Visibility.Collapsed;                
                // Prefills a name such as Comp0 that no existing configurator uses, compared
                // case-insensitively.
                m_cmbInternalName.Text = GetConfNewName();
            }
            else if (caller == AddComponentCaller.AddSWxComponent)
            {
                this.Title = "Add Component";
                m_stackCompPath.Visibility = Visibility.Collapsed;
                // In component mode the internal name is picked from the existing configurator
                // names, or typed over them.
                foreach (string str in configuratorList)
                {
                    m_cmbInternalName.Items.Add(str);
                }

            }
            else
            {
                System.Diagnostics.Debug.Assert(false);
            }

            //
            // Main assembly planes
            //
            m_btnSWasmPlnX.Click += new RoutedEventHandler(m_btnSWasmPlnX_Click);            
            m_btnSWasmPlnY.Click += new RoutedEventHandler(m_btnSWasmPlnY_Click);           
            m_btnSWasmPlnZ.Click += new RoutedEventHandler(m_btnSWasmPlnZ_Click);
            // PreviewTextInput to restrict input in TEXTBOXes to only numerics                
            m_txtDistX.PreviewTextInput += new TextCompositionEventHandler(m_txtDistX_PreviewTextInput);
            m_txtDistY.PreviewTextInput += new TextCompositionEventHandler(m_txtDistY_PreviewTextInput);
            m_txtDistZ.PreviewTextInput += new TextCompositionEventHandler(m_txtDistZ_PreviewTextInput);                

            //
            // Dynamic component planes            
            //
            m_btnSWCompPlnX.Click += new RoutedEventHandler(m_btnSWCompPlnX_Click);            
            m_btnSWCompPlnY.Click += new RoutedEventHandler(m_btnSWCompPlnY_Click);           
            m_btnSWCompPlnZ.Click += new RoutedEventHandler(m_btnSWCompPlnZ_Click);            

            m_btnOK.Click += new RoutedEventHandler(m_btnOK_Click);
            m_btnCancel.Click += new RoutedEventHandler(m_btnCancel_Click);



            // Every field that EnableOkButton checks gets a handler from here on, so the OK state
            // is recomputed after each change.
            m_cmbInternalName.SelectionChanged += new SelectionChangedEventHandler(m_cmbInternalName_SelectionChanged);
            m_txtAsmPlnX.TextChanged += new TextChangedEventHandler(m_txtAsmPlnX_TextChanged);
            m_txtAsmPlnY.TextChanged += new TextChangedEventHandler(m_txtAsmPlnY_TextChanged);
            m_txtAsmPlnZ.TextChanged += new TextChangedEventHandler(m_txtAsmPlnZ_TextChanged);
            m_txtCompPlnX.TextChanged += new TextChangedEventHandler(m_txtCompPlnX_TextChanged);
            m_txtCompPlnY.TextChanged += new TextChangedEventHandler(m_txtCompPlnY_TextChanged);
            m_txtCompPlnZ.TextChanged += new TextChangedEventHandler(m_txtCompPlnZ_TextChanged);
            // Typing into the editable combo changes its Text without raising SelectionChanged, so
            // KeyUp is what rechecks the name after manual entry.
            m_cmbInternalName.KeyUp += new KeyEventHandler(m_cmbInternalName_KeyUp);


        }

        /// <summary>
        /// Main enables X button click event
        /// </summary>
        private void m_btnSWasmPlnX_Click(object sender, RoutedEventArgs e)
        {
            // Fills the main X box with the plane or axis currently selected in the CAD model. The
            // assignment raises TextChanged, which re-runs EnableOkButton.
            SWUtilities swUtilities = new SWUtilities();
            bool bIsAssembly = false;
            string selectedModelFilePath = "";
            m_txtAsmPlnX.Text = swUtilities.GetCurrentSelectedPlaneOrAxis(null, false, ref bIsAssembly, ref selectedModelFilePath);
            // The warning comes after the text is set, so a name picked from a non-assembly model
            // stays in the box.
            if (bIsAssembly == false)
            {
                MessageBox.Show(this, "Properties.Resources.ModelNotAssembly", "EltaLia Create", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        /// <summary>
        /// Main enables Y button click event
        /// </summary>
        private void m_btnSWasmPlnY_Click(object sender, RoutedEventArgs e)
        {
            // Same as the X handler, for the main Y box.
            SWUtilities swUtilities = new SWUtilities();
            bool bIsAssembly = false;
            string selectedModelFilePath = "";
            m_txtAsmPlnY.Text = swUtilities.GetCurrentSelectedPlaneOrAxis(null, false, ref bIsAssembly, ref selectedModelFilePath);
            if (bIsAssembly == false)
            {
                MessageBox.Show(this, "Properties.Resources.ModelNotAssembly", "EltaLia Create", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        /// <summary>
        /// Main enables Z button click event
        /// </summary>
        private void m_btnSWasmPlnZ_Click(object sender, RoutedEventArgs e)
        {
            // Same as the X handler, for the main Z box.
            SWUtilities swUtilities = new SWUtilities();
            bool bIsAssembly = false;
            string selectedModelFilePath = "";
            m_txtAsmPlnZ.Text = swUtilities.GetCurrentSelectedPlaneOrAxis(null, false, ref bIsAssembly, ref selectedModelFilePath);
            if (bIsAssembly == false)
            {
                MessageBox.Show(this, "Properties.Resources.ModelNotAssembly", "EltaLia Create", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        /// <summary>
        /// PreviewTextInput event allows us to restrict input in a TEXTBOX to be only numeric
        /// </summary>
        /// <param name="e"></param>
        void m_txtDistX_PreviewTextInput(object sender, TextCompositionEventArgs e)
        {
            // Marking the event handled cancels the keystroke, so only text accepted by
            // AreAllValidNumericChars reaches the offset box.
            e.Handled = !AreAllValidNumericChars(e.Text);
            base.OnPreviewTextInput(e);
        }

        /// <summary>
        /// PreviewTextInput event allows us to restrict input in a TEXTBOX to be only numeric
        /// </summary>
        /// <param name="e"></param>
        void m_txtDistY_PreviewTextInput(object sender, TextCompositionEventArgs e)
        {
            // Same filter for the Y offset.
            e.Handled = !AreAllValidNumericChars(e.Text);
            base.OnPreviewTextInput(e);
        }

        /// <summary>
        /// PreviewTextInput event allows us to restrict input in a TEXTBOX to be only numeric
        /// </summary>
        /// <param name="e"></param>
        void m_txtDistZ_PreviewTextInput(object sender, TextCompositionEventArgs e)
        {
            // Same filter for the Z offset.
            e.Handled = !AreAllValidNumericChars(e.Text);
            base.OnPreviewTextInput(e);
        }

        /// <summary>
        /// Accepts str when it equals exactly one of the current culture's number symbols, such as
        /// its decimal separator or negative sign, or when every character is a decimal digit. An
        /// empty string passes because the loop never runs. For example, "7" passes and "7a" fails.
        /// </summary>
        private bool AreAllValidNumericChars(string str)
        {
            bool ret = true;

            // Symbols are compared as whole strings, so "-5" matches none of them, falls through
            // to the digit loop and fails on the sign.
            if (str == System.Globalization.NumberFormatInfo.CurrentInfo.CurrencyDecimalSeparator ||
                str == System.Globalization.NumberFormatInfo.CurrentInfo.CurrencyGroupSeparator ||
                str == System.Globalization.NumberFormatInfo.CurrentInfo.CurrencySymbol ||
                str == System.Globalization.NumberFormatInfo.CurrentInfo.NegativeSign ||
                str == System.Globalization.NumberFormatInfo.CurrentInfo.NegativeInfinitySymbol ||
                str == System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator ||
                str == System.Globalization.NumberFormatInfo.CurrentInfo.NumberGroupSeparator ||
                str == System.Globalization.NumberFormatInfo.CurrentInfo.PercentDecimalSeparator ||
                str == System.Globalization.NumberFormatInfo.CurrentInfo.PercentGroupSeparator ||
                str == System.Globalization.NumberFormatInfo.CurrentInfo.PercentSymbol ||
                str == System.Globalization.NumberFormatInfo.CurrentInfo.PerMilleSymbol ||
                str == System.Globalization.NumberFormatInfo.CurrentInfo.PositiveInfinitySymbol ||
                str == System.Globalization.NumberFormatInfo.CurrentInfo.PositiveSign)
            {
                return ret;
            }
            else
            {
                int sz = str.Length;
                for (int i = 0; i <= sz - 1; i++)
                {
                    char c = str[i];
                    // The &= keeps any earlier false, so one non-digit anywhere rejects the whole
                    // string.
                    ret &= char.IsDigit(c);
                }
                return ret;
            }


        }

        /// <summary>
        /// Dynamic component enables X button click event
        /// </summary>
        private void m_btnSWCompPlnX_Click(object sender, RoutedEventArgs e)
        {
            // Same pick as the main plane handlers, but writes into the component X box and shows
            // the same not-an-assembly warning.
            SWUtilities swUtilities = new SWUtilities();
            bool bIsAssembly = false;
            string selectedModelFilePath = "";
            m_txtCompPlnX.Text = swUtilities.GetCurrentSelectedPlaneOrAxis(null, false, ref bIsAssembly, ref selectedModelFilePath);
            if (bIsAssembly == false)
            {
                MessageBox.Show(this, "Properties.Resources.ModelNotAssembly", "EltaLia Create", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }


        /// <summary>
        /// Dynamic component enables Y button click event
        /// </summary>
        private void m_btnSWCompPlnY_Click(object sender, RoutedEventArgs e)
        {
            // Component Y counterpart of the handler above.
            SWUtilities swUtilities = new SWUtilities();
            bool bIsAssembly = false;
            string selectedModelFilePath = "";
            m_txtCompPlnY.Text = swUtilities.GetCurrentSelectedPlaneOrAxis(null, false, ref bIsAssembly, ref selectedModelFilePath);
            if (bIsAssembly == false)
            {
                MessageBox.Show(this, "Properties.Resources.ModelNotAssembly", "EltaLia Create", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }

        /// <summary>
        /// Dynamic component enables Z button click event
        /// </summary>
        private void m_btnSWCompPlnZ_Click(object sender, RoutedEventArgs e)
        {
            // Component Z counterpart of the handler above.
            SWUtilities swUtilities = new SWUtilities();
            bool bIsAssembly = false;
            string selectedModelFilePath = "";
            m_txtCompPlnZ.Text = swUtilities.GetCurrentSelectedPlaneOrAxis(null, false, ref bIsAssembly, ref selectedModelFilePath);
            if (bIsAssembly == false)
            {
                MessageBox.Show(this, "Properties.Resources.ModelNotAssembly", "EltaLia Create", MessageBoxButton.OK, MessageBoxImage.Exclamation);
            }
        }


        private void m_btnOK_Click(object sender, RoutedEventArgs e)
        {
            // The value set here becomes the return value of ShowDialog.
            DialogResult = true;
            this.Close();
        }

        private void m_btnCancel_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = false;
            this.Close();
        }



        private void m_btnCompPath_Click(object sender, RoutedEventArgs e)
        {
            Microsoft.Win32.OpenFileDialog dlg = new Microsoft.Win32.OpenFileDialog();

            // The filter follows the mode: configuration files for a configurator, part or
            // assembly files for a component. Any other mode opens the browser with no filter.
            if (m_caller == AddComponentCaller.AddConfigurator)
            {
                dlg.DefaultExt = ".kbc";
                dlg.Filter = "EltaLia Configurations (.kbc)|*.kbc";
            }
            else if (m_caller == AddComponentCaller.AddSWxComponent)
            {
                dlg.DefaultExt = ".sldasm";
                dlg.Filter = "SolidWorks Files |*.sldasm;*.sldprt";
            }

            // Display dialog box   
            bool? ret = dlg.ShowDialog();

            // process the dialog results
            if (ret == true)
            {
                // A cancelled browser leaves the existing path unchanged.
                m_txtPath.Text = dlg.FileName;
            }
        }



        private void m_btnCompPathSW_Click(object sender, RoutedEventArgs e)
        {
            // Replaces any typed path with whatever SWUtilities.GetSWPath returns.
            m_txtPath.Text = Engine.SWUtilities.GetSWPath();
        }

        /// <summary>
        /// returns a unique configurator name
        /// </summary>
        private string GetConfNewName()
        {
            // Tries Comp0, Comp1 and so on in order and returns the first name not in m_confNames,
            // ignoring case. With {"comp0", "Comp1"} it returns Comp2.
            string ret = "";
            int i = 0;

            while (true)
            {
                ret = "Comp" + i.ToString();
                bool matched = false;

                foreach (string s in m_confNames)
                {
                    if (s.ToLower() == ret.ToLower())
                    {
                        matched = true;
                        break;
                    }
                }

                if (matched)
                {
                }
                else
                {
                    break;
                }

                i += 1;
                // Caps the search: if Comp0 through Comp1000 are all taken, the loop ends and
                // Comp1000 is returned as it stands.
                if (i > 1000)
                {
                    break;
                }
            }
            return ret;
        }



        /// <summary>
        /// Rebuilt from the controls on every read, so it reflects whatever the dialog holds at
        /// that moment. A mode other than the two handled yields an empty string.
        /// </summary>
        public string Code
        {
            get
            {
                System.Text.StringBuilder sb = new System.Text.StringBuilder();

                if (m_caller == AddComponentCaller.AddConfigurator)
                {
                    // Produces the path, the internal name and the visibility flag, for example
                    // Me.AddConfigurator("C:\a.kbc","Comp2",True). The name is the combo box text,
                    // which the constructor prefilled from GetConfNewName and the user may edit.
                    sb.Append("Me.AddConfigurator(\"").Append(m_txtPath.Text).Append("\",\"");
                    sb.Append(m_cmbInternalName.Text).Append("\",").Append(m_chkVisible.IsChecked.ToString()).Append(")");
                }
                else if (m_caller == AddComponentCaller.AddSWxComponent)
                {

                    sb.Append("AddNestedConfiguratorComponent(\"").Append(m_cmbInternalName.Text).Append("\",\"");

                    // Configuration and new name are written as a pair. If either has text, both
                    // are added, even if one is empty. If both are empty, neither appears and the
                    // plane arguments move forward by two.
                    if (m_txtConf.Text.Length > 0 || m_txtNewName.Text.Length > 0)
                    {
                        sb.Append(m_txtConf.Text).Append("\",\"").Append(m_txtNewName.Text).Append("\",\"");
                    }

                    // The six plane names are always written as quoted strings: main assembly X, Y
                    // and Z, then component X, Y and Z.
                    sb.Append(m_txtAsmPlnX.Text).Append("\",\"").Append(m_txtAsmPlnY.Text).Append("\",\"").Append(m_txtAsmPlnZ.Text).Append("\",\"");
                    sb.Append(m_txtCompPlnX.Text).Append("\",\"").Append(m_txtCompPlnY.Text).Append("\",\"").Append(m_txtCompPlnZ.Text).Append("\"");
                    bool? bt = m_chkAlignX.IsChecked;
                    bool? bt1 = m_chkAlignY.IsChecked;
                    // Nullable OR of Align X and Align Y. The result is true if either is true,
                    // otherwise Align Y's value when Align X is false, and null when Align X is
                    // null and Align Y is not true.
                    bool? bool1 = !bt.GetValueOrDefault() && (bt1.GetValueOrDefault() || bt.HasValue) ? bt1 : bt;
                    bt = m_chkAlignZ.IsChecked;
                    // Folds Align Z into the same OR, so the result is true when any align toggle
                    // is on.
                    bool? bool2 = !bool1.GetValueOrDefault() && (bt.GetValueOrDefault() || bool1.HasValue) ? bt : bool1;
                    // Any non-zero offset forces the flag to true whatever the toggles say. By the
                    // last step, bool5 is true when at least one toggle is on or at least one
                    // offset is non-zero.
                    bool? bool3 = (Engine.UtilityFunctions.ConvertToDouble(m_txtDistX.Text) != 0d) ? new Nullable<bool>(true) : bool2;
                    bool? bool4 = (Engine.UtilityFunctions.ConvertToDouble(m_txtDistY.Text) != 0d) ? new Nullable<bool>(true) : bool3;
                    bool? bool5 = (Engine.UtilityFunctions.ConvertToDouble(m_txtDistZ.Text) != 0d) ? new Nullable<bool>(true) : bool4;

                    // The trailing arguments are written only when they differ from the defaults.
                    // With no toggles on and all offsets "0" they are omitted. With only the Y
                    // offset set to 5, the script ends ,False,False,False,0,5,0).
                    if (bool5.Value)
                    {
                        sb.Append(",").Append(m_chkAlignX.IsChecked.ToString());
                        sb.Append(",").Append(m_chkAlignY.IsChecked.ToString());
                        sb.Append(",").Append(m_chkAlignZ.IsChecked.ToString());
                        sb.Append(",").Append(m_txtDistX.Text);
                        sb.Append(",").Append(m_txtDistY.Text);
                        sb.Append(",").Append(m_txtDistZ.Text);
                    }

                    sb.Append(")");
                }

                return sb.ToString();
            }
        }

        private void m_txtPath_TextChanged(object sender, TextChangedEventArgs e)
        {
            // Re-checks OK after the path changes, since the .kbc rule depends on it.
            EnableOkButton();
        }

        /// <summary>
        /// based on state of the dialog enables or disables the ok button
        /// </summary>
        private void EnableOkButton()
        {
            // Starts enabled and clears the flag on any failing rule, so every rule must pass. The
            // name combo must be non-empty in both modes.
            bool enable = true;

            if (m_cmbInternalName.Text.Length <= 0)
            {
                enable = false;
            }

            if (m_caller == AddComponentCaller.AddConfigurator)
            {
                // A configurator path must end in .kbc, ignoring case, and be at least 8
                // characters long. C:\a.kbc has 8 and passes; a.kbc has 5 and fails.
                if ((m_txtPath.Text.Length < 8) || !(m_txtPath.Text.ToLower().EndsWith(".kbc")))
                {
                    enable = false;
                }
            }
            else if (m_caller == AddComponentCaller.AddSWxComponent)
            {
                // Component mode needs all six plane boxes filled. Offsets, alignment,
                // configuration and new name are not checked.
                if (m_txtAsmPlnX.Text.Length <= 0)
                {
                    enable = false;
                }
                if (m_txtAsmPlnY.Text.Length <= 0)
                {
                    enable = false;
                }
                if (m_txtAsmPlnZ.Text.Length <= 0)
                {
                    enable = false;
                }
                if (m_txtCompPlnX.Text.Length <= 0)
                {
                    enable = false;
                }
                if (m_txtCompPlnY.Text.Length <= 0)
                {
                    enable = false;
                }
                if (m_txtCompPlnZ.Text.Length <= 0)
                {
                    enable = false;
                }
            }

            if (enable)
            {
                m_btnOK.IsEnabled = true;
            }
            else
            {
                m_btnOK.IsEnabled = false;
            }

        }

        /// <summary>
        /// Choosing a listed name changes the combo text, so OK is rechecked.
        /// </summary>
        private void m_cmbInternalName_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            EnableOkButton();
        }

        /// <summary>
        /// The six plane TextChanged handlers all feed the same check, so both model picks and
        /// typed names update OK.
        /// </summary>
        private void m_txtAsmPlnX_TextChanged(object sender, TextChangedEventArgs e)
        {
            EnableOkButton();

        }

        private void m_txtAsmPlnY_TextChanged(object sender, TextChangedEventArgs e)
        {
            EnableOkButton();

        }

        private void m_txtAsmPlnZ_TextChanged(object sender, TextChangedEventArgs e)
        {
            EnableOkButton();

        }

        private void m_txtCompPlnX_TextChanged(object sender, TextChangedEventArgs e)
        {
            EnableOkButton();

        }

        private void m_txtCompPlnY_TextChanged(object sender, TextChangedEventArgs e)
        {
            EnableOkButton();

        }

        private void m_txtCompPlnZ_TextChanged(object sender, TextChangedEventArgs e)
        {
            EnableOkButton();

        }

        private void m_cmbInternalName_KeyUp(object sender, KeyEventArgs e)
        {
            EnableOkButton();

        }
    }
}
