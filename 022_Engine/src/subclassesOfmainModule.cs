/*
 * Defines the data objects the configurator engine uses for rule-script references, logging,
 * persisted-property metadata and generated output files. ReferencedField keeps a script snippet
 * in a WPF dependency property and also exposes it in encoded form for storage. Any change to the
 * snippet raises notifications for both forms, and the field's name comes from its position in the
 * parent field's EasySQLReferencedFields list. LogItem and KBProperty are simple holders.
 * WizardResult is a string input field whose file name is also its name and selects a 16-pixel
 * icon by extension.
 */
using System;
using System.Linq;
using System.Data.OleDb;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Shapes;
using System.ComponentModel;
using System.Reflection;
using System.IO;
using System.Diagnostics;

using Microsoft.VisualBasic;


using SolidWorks.Interop.sldworks;
using SolidWorks.Interop.swconst;
using System.Runtime.InteropServices;

using System.Windows.Media.Imaging;
using System.Windows.Threading;

using Microsoft.Win32;

namespace Engine
{
    #region ReferenceField class

    /// <summary>
    /// The generic class for ReferencedField
    /// </summary>
    [KBObject(false, false, false, new string[] { "ParentField", "ColumnName", "EncodedReferencedFieldValueCode" })]
    public class ReferencedField : DependencyObject, ICodeOwner, IKBObject, INotifyPropertyChanged, INamedObject
    {
        // Backing store for ReferencedFieldValueCode, with an empty string as the default. The
        // change callback below is the single place where both the decoded and encoded names are
        // announced.
        public static readonly DependencyProperty ReferencedFieldValueCodeProperty =
    DependencyProperty.Register("ReferencedFieldValueCode", typeof(string), typeof(ReferencedField),
    new PropertyMetadata("", ReferencedFieldValueCodePropertyChanged));

        public event PropertyChangedEventHandler PropertyChanged;
        // Raises the event only when a handler is attached. All setters in this class go through
        // it, and most call it even when the value did not change.
        public void NotifyPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        // Can be null when the field was built from column name and code alone. OKToAdd and Name
        // both have fallbacks for that case.
        private IGenericInputField m_parentField;

        [RuleFunction("ReferencedFieldValue",
    "Name", "",
    "DataType", "RuleFunctionReferencedFieldValue", "OKToAdd", true)]
        [DefaultValueAttribute("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string ReferencedFieldValueCode
        {
            get
            {
                return (string)GetValue(ReferencedFieldValueCodeProperty);
            }
            set
            {
                SetValue(ReferencedFieldValueCodeProperty, value);

            }
        }
        // Static callback that runs only when the dependency property value actually changes.
        // EncodedReferencedFieldValueCode has no storage of its own and is computed from this
        // value, so it must be announced here or bindings to it would go stale.
        private static void ReferencedFieldValueCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            ((ReferencedField)obj).NotifyPropertyChanged("ReferencedFieldValueCode");
            ((ReferencedField)obj).NotifyPropertyChanged("EncodedReferencedFieldValueCode");
        }




        private string m_columnName = "";
        // Both line markers default to -1, matching their DefaultValue attributes, until something
        // assigns a range.
        private int m_codeLineEnd = -1;
        private int m_codeLineStart = -1;


        // Leaves ParentField null, so Name reports plain "RF" and OKToAdd returns true until a
        // parent is assigned.
        public ReferencedField(string columnName, string encodedReferencedFieldValueCode)
        {
            this.ColumnName = columnName;
            // Passes through the encoded setter, which decodes the text into the dependency
            // property.
            this.EncodedReferencedFieldValueCode = encodedReferencedFieldValueCode;
        }

        public ReferencedField(IGenericInputField parentField)
        {
            this.ParentField = parentField;
        }

        public ReferencedField(IGenericInputField parentField, string columnName, string encodedReferencedFieldValueCode)
        {

            this.ParentField = parentField;
            this.ColumnName = columnName;
            this.EncodedReferencedFieldValueCode = encodedReferencedFieldValueCode;
        }

        // Returns a new instance attached to newParentField, with the same column and code.
        // CodeLineStart, CodeLineEnd and IsWatched are not copied, so the clone starts at -1, -1
        // and true.
        public ReferencedField Clone(IGenericInputField newParentField)
        {
            ReferencedField targetObject = new ReferencedField(newParentField);

            // Copy the Value property    

            //this is wonderfully ridiculous but it works...you've got to write it the 'setter/getter' way to make oost work
            targetObject.ColumnName = this.ColumnName;
            // Goes through the encoded property, so the code is encoded on read and decoded on
            // write rather than assigned directly.
            targetObject.EncodedReferencedFieldValueCode = this.EncodedReferencedFieldValueCode;

            return targetObject;

        }

        #region ReferencedField properties

        [DefaultValueAttribute("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual string EncodedReferencedFieldValueCode
        {
            get
            {
                // Recomputed from the current decoded value on every read. Nothing is cached.
                return UtilityFunctions.EncodeString(ReferencedFieldValueCode);
            }
            set
            {
                // If the decoded value differs, the dependency property callback has already
                // announced this name. The line below raises it again unconditionally, so
                // listeners may be notified twice, or once with no change.
                ReferencedFieldValueCode = UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedReferencedFieldValueCode");
            }

        }

        public Type DataType
        {
            get
            {
                // Always typeof(Object), whatever the column holds.
                return typeof(Object);
            }
        }

        /// <summary>
        /// returns true if is safe to rebuild scriptcode
        /// </summary>
        public bool OKToAdd
        {
            get
            {
                // Delegates to the parent's database readiness. With no parent there is nothing to
                // wait for, so true is returned.
                if (this.ParentField != null)
                    return this.ParentField.IsDBReady;
                else
                    return true;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField ParentField
        {
            get
            {
                return m_parentField;
            }
            set
            {
                m_parentField = value;
                NotifyPropertyChanged("ParentField");
            }
        }

        [DefaultValueAttribute("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string ColumnName
        {
            get { return m_columnName; }
            set
            {
                m_columnName = value;
                NotifyPropertyChanged("ColumnName");
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValueAttribute("")]
        public string Name
        {
            get
            {
                // Falls back to "RF" when there is no parent or this instance is not in the
                // parent's list. Otherwise the name is built from the parent name and list index,
                // for example parent "Width" at index 2 gives "RF_Width_2". The name therefore
                // changes if entries are reordered or removed.
                if (ParentField == null || ParentField.EasySQLReferencedFields.Contains(this) == false)
                {
                    return "RF";
                }
                else
                {

                    return "RF_" + ParentField.Name + "_" +
                    ParentField.EasySQLReferencedFields.IndexOf(this).ToString();
                }
            }
            // Ignores assignments because the name is always derived.
            set { }
        }



        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValueAttribute(-1)]
        public virtual int CodeLineEnd
        {
            get { return m_codeLineEnd; }
            set { m_codeLineEnd = value; NotifyPropertyChanged("CodeLineEnd"); }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValueAttribute(-1)]
        public virtual int CodeLineStart
        {
            get { return m_codeLineStart; }
            set { m_codeLineStart = value; NotifyPropertyChanged("CodeLineStart"); }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom
        {
            // Always null, so no rule events are taken from another owner.
            get { return null; }
        }



        public bool UserDefined
        {
            // Always true. The setter discards the value.
            get { return true; }
            set { }
        }

        private bool m_isWatched = true;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get { return m_isWatched; }
            set
            {
                // Unlike the other setters, this one notifies only when the value actually flips.
                bool changed = !m_isWatched.Equals(value);

                m_isWatched = value;

                if (changed)
                    NotifyPropertyChanged("IsWatched");
            }
        }

        #endregion

    }

    #endregion





    /// <summary>
    /// Holds one log line and whether that step succeeded. Both setters notify even when the value
    /// is unchanged.
    /// </summary>
    public class LogItem : INotifyPropertyChanged
    {



        private string m_message;
        private bool m_successful;

        public event PropertyChangedEventHandler PropertyChanged;

        public void NotifyPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));

        }

        public string Message
        {
            get { return m_message; }
            set { m_message = value; NotifyPropertyChanged("Message"); }
        }

        public bool Successful
        {
            get { return m_successful; }
            set { m_successful = value; NotifyPropertyChanged("Successful"); }
        }








    }




    /// <summary>
    /// Plain holder pairing a reflected property with its DefaultValue, KBSpecialTreatment and
    /// AlwaysInclude attributes and an order value. No validation or notification is done.
    /// </summary>
    public class KBProperty
    {




        private int m_order;
        public int Order
        {
            set { m_order = value; }
            get { return m_order; }

        }
        private System.Reflection.PropertyInfo m_propInfo;
        public System.Reflection.PropertyInfo PropInfo
        {
            get { return m_propInfo; }
            set { m_propInfo = value; }
        }
        private DefaultValueAttribute m_defaultValueAtt;
        public DefaultValueAttribute DefaultValueAtt
        {
            get { return m_defaultValueAtt; }
            set { m_defaultValueAtt = value; }
        }
        private KBSpecialTreatmentAttribute m_kbSpecialAtt;
        public KBSpecialTreatmentAttribute KBSpecialAtt
        {
            get { return m_kbSpecialAtt; }
            set { m_kbSpecialAtt = value; }
        }
        private AlwaysIncludeAttribute m_alwaysInclude;
        public AlwaysIncludeAttribute AlwaysInclude
        {
            get { return m_alwaysInclude; }
            set { m_alwaysInclude = value; }
        }



    }







    #region WizardResult
    #region WizardResult class

    /// <summary>
    /// The generic class for WizardResultfield
    /// </summary>
    public class WizardResult : GenericInputField<string>
    {

        private string _filename;

        public string Filename
        {
            get { return _filename; }
            // Also overwrites Name, so the field's name always matches the last file name
            // assigned. IconSource is announced too because it is derived from the extension.
            set
            {
                _filename = value;
                Name = value;
                NotifyPropertyChanged("Filename");
                NotifyPropertyChanged("IconSource");
            }
        }


        /// <summary>
        /// Picks an image by upper-cased extension, so case does not matter. For example
        /// "Bracket.sldprt" yields ".SLDPRT" and PART.gif, while an unknown extension or none falls
        /// to DETAILS.gif. The image is rebuilt on every read.
        /// </summary>
        public override ImageSource IconSource
        {
            get
            {
                try
                {
                    string extToTest = System.IO.Path.GetExtension(Filename);
                    string resource = "";
                    switch (Strings.UCase(extToTest))
                    {
                        case ".SLDPRT":
                            resource = "pack://application:,,,/Engine;component/IMAGES/PART.gif";
                            break;
                        case ".SLDASM":
                            resource = "pack://application:,,,/Engine;component/IMAGES/SWASM.gif";
                            break;
                        case ".SLDDWG":
                            resource = "pack://application:,,,/Engine;component/IMAGES/SWDRG.gif";
                            break;
                        case ".XLS":
                            resource = "pack://application:,,,/Engine;component/IMAGES/EXCEL.gif";
                            break;
                        case ".DOC":
                            resource = "pack://application:,,,/Engine;component/IMAGES/WORD.gif";
                            break;
                        case ".TXT":
                            resource = "pack://application:,,,/Engine;component/IMAGES/TEXT.gif";
                            break;
                        case ".XML":
                            resource = "pack://application:,,,/Engine;component/IMAGES/XML.gif";
                            break;
                        case ".PDF":
                            resource = "pack://application:,,,/Engine;component/IMAGES/ACROBAT.gif";
                            break;
                        default:
                            resource = "pack://application:,,,/Engine;component/IMAGES/DETAILS.gif";
                            break;
                    }
                    
                    
                    if (resource == "")
                        return null;

                    // Loads the chosen resource at size 16. A null result marks the field as
                    // having no icon.
                    BitmapImage b = UtilityFunctions.GetBitmapImageFromURI(resource, 16);

                    if (b == null)
                    {
                        HasIcon = false;//dont keep trying
                        return null;
                    }
                    HasIcon = true;
                    return b;
                }
                catch (Exception)
                {
                    // Any failure stops in debug builds and returns null without touching HasIcon.
                    Debug.Assert(false);
                    return null;
                }
            }
        }




        /// <summary>
        /// Both constructors tag the field as WizardResultField. Filename is left null until set
        /// separately.
        /// </summary>
        public WizardResult(ConfiguratorGroup parentGroup, string name)
            : base(parentGroup, FieldTypeEnum.WizardResultField, name)
        {

        }

        /// <summary>
        /// Starts with an empty name. Assigning Filename later fills Name in.
        /// </summary>
        public WizardResult(ConfiguratorGroup parentGroup)
            : base(parentGroup, FieldTypeEnum.WizardResultField, "")
        {

        }
    }

    #endregion

    #endregion







}  // namespace Engine
