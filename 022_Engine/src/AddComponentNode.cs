/*
 * Builds the text of one rule call that places a part into an assembly, and keeps that text
 * current while the user edits the node. Each input is a WPF dependency property. Most change
 * callbacks raise PropertyChanged under the property's registered name and then call SetRuleText,
 * which reads every input and writes the finished call into RuleText. Mode picks the call form,
 * which in turn decides the argument list, Title and HelpItems. The constructor must store a
 * non-null ParentOutput before any other input changes, because SetRuleText reads
 * ParentOutput.Name on every rebuild.
 */
using Engine.Properties;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Windows;

namespace Engine
{
    /// <summary>
    /// This class contains all the information that is required to add component to assembly and is used
    /// to emit code. Also Help items for AddComponent and AddNestedConfiguratorComponent is defined here.
    /// </summary>
    public class AddComponentNode : DependencyObject, IRuleNode, IHelpOwner
    {
        #region Dependency Properties

        #region ParentOutput
        /// <summary>
        /// Identifies the ParentOutput dependency property.
        /// </summary>
        public static readonly DependencyProperty ParentOutputProperty =
            DependencyProperty.Register("ParentOutput",
                typeof(IOutput),
                typeof(AddComponentNode),
                new PropertyMetadata(new PropertyChangedCallback(ParentOutputPropertyChanged)));

        /// <summary>
        /// Gets or sets the ParentOutput property.
        /// </summary>
        public IOutput ParentOutput
        {
            get
            {
                // Only the Name of this output is used, as the receiver in front of the dot in the
                // rule text, such as "Asm" in "Asm.AddComponent(...)".
                return (IOutput)this.GetValue(ParentOutputProperty);
            }
            set { this.SetValue(ParentOutputProperty, value); }
        }

        /// <summary>
        /// Handles changes to the ParentOutput property.
        /// </summary>
        private static void ParentOutputPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddComponentNode target = (AddComponentNode)obj;
            // A change here raises the notification but does not call SetRuleText, so RuleText
            // keeps the old receiver name until some other input changes.
            target.NotifyPropertyChanged(ParentOutputProperty);
        }
        #endregion

        #region Mode
        /// <summary>
        /// Identifies the Mode dependency property.
        /// </summary>
        public static readonly DependencyProperty ModeProperty =
            DependencyProperty.Register("Mode",
                typeof(AddComponentMode),
                typeof(AddComponentNode),
                new PropertyMetadata(AddComponentMode.Standard,new PropertyChangedCallback(ModePropertyChanged)));

        /// <summary>
        /// Gets or sets the Mode property.
        /// </summary>
        public AddComponentMode Mode
        {
            get
            {
                // Defaults to Standard, so a new node produces the AddComponent form once any
                // input changes.
                return (AddComponentMode)this.GetValue(ModeProperty);
            }
            set { this.SetValue(ModeProperty, value); }
        }

        /// <summary>
        /// Handles changes to the Mode property.
        /// </summary>
        private static void ModePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddComponentNode target = (AddComponentNode)obj;
            target.NotifyPropertyChanged(ModeProperty);
            // Title is computed from Mode and has no storage of its own, so its notification is
            // raised here by hand so that bound headers refresh.
            target.NotifyPropertyChanged("Title");
            // Rebuilding switches both the call name and the argument list, because the Nested
            // form drops the configuration and new-name arguments.
            target.SetRuleText();
        }
        #endregion

        #region AsmPlaneX
        /// <summary>
        /// Identifies the AsmPlaneX dependency property.
        /// </summary>
        public static readonly DependencyProperty AsmPlaneXProperty =
            DependencyProperty.Register("AsmPlaneX",
                typeof(string),
                typeof(AddComponentNode),
                new PropertyMetadata("", new PropertyChangedCallback(AsmPlaneXPropertyChanged)));

        /// <summary>
        /// Gets or sets the AsmPlaneX property.
        /// </summary>
        public string AsmPlaneX
        {
            get
            {
                // Defaults to the empty string, which is still emitted in quotes, so an unset
                // plane appears as "" in the rule text.
                return (string)this.GetValue(AsmPlaneXProperty);
            }
            set { this.SetValue(AsmPlaneXProperty, value); }
        }

        /// <summary>
        /// Handles changes to the AsmPlaneX property.
        /// </summary>
        private static void AsmPlaneXPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddComponentNode target = (AddComponentNode)obj;
            // WPF runs this callback only when the stored value actually changes, so setting the
            // same plane name again does not rebuild RuleText.
            target.NotifyPropertyChanged(AsmPlaneXProperty);
            // The assembly planes are emitted first among the plane arguments, in X, Y, Z order,
            // right after the optional RelativeToID.
            target.SetRuleText();
        }
        #endregion

        #region AsmPlaneY
        /// <summary>
        /// Identifies the AsmPlaneY dependency property.
        /// </summary>
        public static readonly DependencyProperty AsmPlaneYProperty =
            DependencyProperty.Register("AsmPlaneY",
                typeof(string),
                typeof(AddComponentNode),
                new PropertyMetadata("", new PropertyChangedCallback(AsmPlaneYPropertyChanged)));

        /// <summary>
        /// Gets or sets the AsmPlaneY property.
        /// </summary>
        public string AsmPlaneY
        {
            get
            {
                return (string)this.GetValue(AsmPlaneYProperty);
            }
            set { this.SetValue(AsmPlaneYProperty, value); }
        }

        /// <summary>
        /// Handles changes to the AsmPlaneY property.
        /// </summary>
        private static void AsmPlaneYPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddComponentNode target = (AddComponentNode)obj;
            // Same rebuild as for AsmPlaneX; Y sits second among the three assembly plane
            // arguments.
            target.NotifyPropertyChanged(AsmPlaneYProperty);
            target.SetRuleText();
        }
        #endregion

        #region AsmPlaneZ
        /// <summary>
        /// Identifies the AsmPlaneZ dependency property.
        /// </summary>
        public static readonly DependencyProperty AsmPlaneZProperty =
            DependencyProperty.Register("AsmPlaneZ",
                typeof(string),
                typeof(AddComponentNode),
                new PropertyMetadata("",new PropertyChangedCallback(AsmPlaneZPropertyChanged)));

        /// <summary>
        /// Gets or sets the AsmPlaneZ property.
        /// </summary>
        public string AsmPlaneZ
        {
            get
            {
                return (string)this.GetValue(AsmPlaneZProperty);
            }
            set { this.SetValue(AsmPlaneZProperty, value); }
        }

        /// <summary>
        /// Handles changes to the AsmPlaneZ property.
        /// </summary>
        private static void AsmPlaneZPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddComponentNode target = (AddComponentNode)obj;
            // Same rebuild as for AsmPlaneX; Z is the last assembly plane argument and comes
            // directly before CompPlaneX.
            target.NotifyPropertyChanged(AsmPlaneZProperty);
            target.SetRuleText();
        }
        #endregion

        #region CompPlaneX
        /// <summary>
        /// Identifies the CompPlaneX dependency property.
        /// </summary>
        public static readonly DependencyProperty CompPlaneXProperty =
            DependencyProperty.Register("CompPlaneX",
                typeof(string),
                typeof(AddComponentNode),
                new PropertyMetadata("", new PropertyChangedCallback(CompPlaneXPropertyChanged)));

        /// <summary>
        /// Gets or sets the CompPlaneX property.
        /// </summary>
        public string CompPlaneX
        {
            get
            {
                // The component planes use the same quoting as the assembly planes and follow them
                // directly in the argument list.
                return (string)this.GetValue(CompPlaneXProperty);
            }
            set { this.SetValue(CompPlaneXProperty, value); }
        }

        /// <summary>
        /// Handles changes to the CompPlaneX property.
        /// </summary>
        private static void CompPlaneXPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddComponentNode target = (AddComponentNode)obj;
            target.NotifyPropertyChanged(CompPlaneXProperty);
            // Rebuilds so the quoted CompPlaneX argument, the fourth of the six plane arguments,
            // picks up the new value.
            target.SetRuleText();
        }
        #endregion

        #region CompPlaneY
        /// <summary>
        /// Identifies the CompPlaneY dependency property.
        /// </summary>
        public static readonly DependencyProperty CompPlaneYProperty =
            DependencyProperty.Register("CompPlaneY",
                typeof(string),
                typeof(AddComponentNode),
                new PropertyMetadata("", new PropertyChangedCallback(CompPlaneYPropertyChanged)));

        /// <summary>
        /// Gets or sets the CompPlaneY property.
        /// </summary>
        public string CompPlaneY
        {
            get
            {
                return (string)this.GetValue(CompPlaneYProperty);
            }
            set { this.SetValue(CompPlaneYProperty, value); }
        }

        /// <summary>
        /// Handles changes to the CompPlaneY property.
        /// </summary>
        private static void CompPlaneYPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddComponentNode target = (AddComponentNode)obj;
            target.NotifyPropertyChanged(CompPlaneYProperty);
            // Same rebuild as for CompPlaneX; Y is the fifth plane argument.
            target.SetRuleText();
        }
        #endregion

        #region CompPlaneZ
        /// <summary>
        /// Identifies the CompPlaneZ dependency property.
        /// </summary>
        public static readonly DependencyProperty CompPlaneZProperty =
            DependencyProperty.Register("CompPlaneZ",
                typeof(string),
                typeof(AddComponentNode),
                new PropertyMetadata("", new PropertyChangedCallback(CompPlaneZPropertyChanged)));

        /// <summary>
        /// Gets or sets the CompPlaneZ property.
        /// </summary>
        public string CompPlaneZ
        {
            get
            {
                return (string)this.GetValue(CompPlaneZProperty);
            }
            set { this.SetValue(CompPlaneZProperty, value); }
        }

        /// <summary>
        /// Handles changes to the CompPlaneZ property.
        /// </summary>
        private static void CompPlaneZPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddComponentNode target = (AddComponentNode)obj;
            target.NotifyPropertyChanged(CompPlaneZProperty);
            // Same rebuild as for CompPlaneX; Z is the last quoted plane argument, placed right
            // before the three Aligned flags.
            target.SetRuleText();
        }
        #endregion

        #region AlignedX
        /// <summary>
        /// Identifies the AlignedX dependency property.
        /// </summary>
        public static readonly DependencyProperty AlignedXProperty =
            DependencyProperty.Register("AlignedX",
                typeof(bool),
                typeof(AddComponentNode),
                new PropertyMetadata(false, new PropertyChangedCallback(AlignedXPropertyChanged)));

        /// <summary>
        /// Gets or sets the AlignedX property.
        /// </summary>
        public bool AlignedX
        {
            get
            {
                // Emitted unquoted through Convert.ToString, which gives "True" or "False" for a
                // bool.
                return (bool)this.GetValue(AlignedXProperty);
            }
            set { this.SetValue(AlignedXProperty, value); }
        }

        /// <summary>
        /// Handles changes to the AlignedX property.
        /// </summary>
        private static void AlignedXPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddComponentNode target = (AddComponentNode)obj;
            target.NotifyPropertyChanged(AlignedXProperty);
            // Rebuilds so the first of the three flag arguments reflects the new value.
            target.SetRuleText();
        }
        #endregion

        #region AlignedY
        /// <summary>
        /// Identifies the AlignedY dependency property.
        /// </summary>
        public static readonly DependencyProperty AlignedYProperty =
            DependencyProperty.Register("AlignedY",
                typeof(bool),
                typeof(AddComponentNode),
                new PropertyMetadata(false, new PropertyChangedCallback(AlignedYPropertyChanged)));

        /// <summary>
        /// Gets or sets the AlignedY property.
        /// </summary>
        public bool AlignedY
        {
            get
            {
                return (bool)this.GetValue(AlignedYProperty);
            }
            set { this.SetValue(AlignedYProperty, value); }
        }

        /// <summary>
        /// Handles changes to the AlignedY property.
        /// </summary>
        private static void AlignedYPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddComponentNode target = (AddComponentNode)obj;
            target.NotifyPropertyChanged(AlignedYProperty);
            // Same rebuild as for AlignedX; Y is the second flag argument.
            target.SetRuleText();
        }
        #endregion

        #region AlignedZ
        /// <summary>
        /// Identifies the AlignedZ dependency property.
        /// </summary>
        public static readonly DependencyProperty AlignedZProperty =
            DependencyProperty.Register("AlignedZ",
                typeof(bool),
                typeof(AddComponentNode),
                new PropertyMetadata(false, new PropertyChangedCallback(AlignedZPropertyChanged)));

        /// <summary>
        /// Gets or sets the AlignedZ property.
        /// </summary>
        public bool AlignedZ
        {
            get
            {
                return (bool)this.GetValue(AlignedZProperty);
            }
            set { this.SetValue(AlignedZProperty, value); }
        }

        /// <summary>
        /// Handles changes to the AlignedZ property.
        /// </summary>
        private static void AlignedZPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddComponentNode target = (AddComponentNode)obj;
            target.NotifyPropertyChanged(AlignedZProperty);
            // Same rebuild as for AlignedX; Z is the third flag and comes right before DistanceX.
            target.SetRuleText();
        }
        #endregion

        #region DistanceX
        /// <summary>
        /// Identifies the DistanceX dependency property.
        /// </summary>
        public static readonly DependencyProperty DistanceXProperty =
            DependencyProperty.Register("DistanceX",
                typeof(double),
                typeof(AddComponentNode),
                new PropertyMetadata(0.0,
                    new PropertyChangedCallback(DistanceXPropertyChanged),
                    new CoerceValueCallback(DistanceXPropertyCoerce)));

        /// <summary>
        /// Gets or sets the DistanceX property.
        /// </summary>
        public double DistanceX
        {
            get
            {
                // Defaults to 0.0, which Convert.ToString writes as "0" in the rule text.
                return (double)this.GetValue(DistanceXProperty);
            }
            set { this.SetValue(DistanceXProperty, value); }
        }

        /// <summary>
        /// Handles changes to the DistanceX property.
        /// </summary>
        private static void DistanceXPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddComponentNode target = (AddComponentNode)obj;
            target.NotifyPropertyChanged(DistanceXProperty);
            // The callback runs only after the coerce step below has accepted the value and the
            // stored value has changed.
            target.SetRuleText();
        }

        /// <summary>
        /// This method is check whether the DistanceX is valid double number and coerces it to domain.
        /// </summary>
        private static object DistanceXPropertyCoerce(DependencyObject sender, object value)
        {
            object ReturnValue;
            // When UtilityFunctions.IsItNumeric rejects the value, UnsetValue is returned, and WPF
            // then treats the coercion as rejected and keeps the previous value. For example, with
            // DistanceX at 5.0, a rejected input leaves it at 5.0, raises no change callback and
            // leaves RuleText as it was.
            if (!UtilityFunctions.IsItNumeric(value))
                ReturnValue = DependencyProperty.UnsetValue;
            else
                ReturnValue = value;

            // An accepted value is passed through unchanged, so this step clamps nothing and only
            // filters.
            return ReturnValue;
        }
        #endregion

        #region DistanceY
        /// <summary>
        /// Identifies the DistanceY dependency property.
        /// </summary>
        public static readonly DependencyProperty DistanceYProperty =
            DependencyProperty.Register("DistanceY",
                typeof(double),
                typeof(AddComponentNode),
                new PropertyMetadata(0.0,
                    new PropertyChangedCallback(DistanceYPropertyChanged),
                    new CoerceValueCallback(DistanceYPropertyCoerce)));

        /// <summary>
        /// Gets or sets the DistanceY property.
        /// </summary>
        public double DistanceY
        {
            get
            {
                // Emitted with the invariant culture, so 2.5 is written as "2.5" under any
                // culture.
                return (double)this.GetValue(DistanceYProperty);
            }
            set { this.SetValue(DistanceYProperty, value); }
        }

        /// <summary>
        /// Handles changes to the DistanceY property.
        /// </summary>
        private static void DistanceYPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddComponentNode target = (AddComponentNode)obj;
            target.NotifyPropertyChanged(DistanceYProperty);
            // Rebuilds so the second distance argument carries the new value.
            target.SetRuleText();
        }

        /// <summary>
        /// This method is check whether the DistanceY is valid double number and coerces it to domain.
        /// </summary>
        private static object DistanceYPropertyCoerce(DependencyObject sender, object value)
        {
            object ReturnValue;
            // Same filter as DistanceXPropertyCoerce: a value that IsItNumeric rejects leaves
            // DistanceY at its previous value.
            if (!UtilityFunctions.IsItNumeric(value))
                ReturnValue = DependencyProperty.UnsetValue;
            else
                ReturnValue = value;

            return ReturnValue;
        }
        #endregion

        #region DistanceZ
        /// <summary>
        /// Identifies the DistanceZ dependency property.
        /// </summary>
        public static readonly DependencyProperty DistanceZProperty =
            DependencyProperty.Register("DistanceZ",
                typeof(double),
                typeof(AddComponentNode),
                new PropertyMetadata(0.0,
                    new PropertyChangedCallback(DistanceZPropertyChanged),
                    new CoerceValueCallback(DistanceZPropertyCoerce)));

        /// <summary>
        /// Gets or sets the DistanceZ property.
        /// </summary>
        public double DistanceZ
        {
            get
            {
                // The last argument of the call, written with no trailing comma; with the default
                // 0.0 the call ends in "0)".
                return (double)this.GetValue(DistanceZProperty);
            }
            set { this.SetValue(DistanceZProperty, value); }
        }

        /// <summary>
        /// Handles changes to the DistanceZ property.
        /// </summary>
        private static void DistanceZPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddComponentNode target = (AddComponentNode)obj;
            target.NotifyPropertyChanged(DistanceZProperty);
            // Rebuilds so the closing distance argument carries the new value.
            target.SetRuleText();
        }

        /// <summary>
        /// This method is check whether the DistanceZ is valid double number and coerces it to domain.
        /// </summary>
        private static object DistanceZPropertyCoerce(DependencyObject sender, object value)
        {
            object ReturnValue;
            // Same filter as DistanceXPropertyCoerce: a rejected value leaves DistanceZ unchanged
            // and fires no change callback.
            if (!UtilityFunctions.IsItNumeric(value))
                ReturnValue = DependencyProperty.UnsetValue;
            else
                ReturnValue = value;

            return ReturnValue;
        }

        #endregion
        #region ComponentPath
        /// <summary>
        /// Identifies the ComponentPath dependency property.
        /// </summary>
        public static readonly DependencyProperty ComponentPathProperty =
            DependencyProperty.Register("ComponentPath",
                typeof(string),
                typeof(AddComponentNode),
                new PropertyMetadata("", new PropertyChangedCallback(ComponentPathPropertyChanged)));

        /// <summary>
        /// Gets or sets the ComponentPath property.
        /// </summary>
        public string ComponentPath
        {
            get
            {
                // The only text argument that both call forms share; it is always the first
                // argument inside the parentheses.
                return (string)this.GetValue(ComponentPathProperty);
            }
            set { this.SetValue(ComponentPathProperty, value); }
        }

        /// <summary>
        /// Handles changes to the ComponentPath property.
        /// </summary>
        private static void ComponentPathPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddComponentNode target = (AddComponentNode)obj;
            target.NotifyPropertyChanged(ComponentPathProperty);
            // Rebuilds in either mode because the path appears in both the AddComponent and the
            // AddNestedConfiguratorComponent form.
            target.SetRuleText();
        }

        #endregion

        #region ComponentConfiguration
        /// <summary>
        /// Identifies the ComponentConfiguration dependency property.
        /// </summary>
        public static readonly DependencyProperty ComponentConfigurationProperty =
            DependencyProperty.Register("ComponentConfiguration",
                typeof(string),
                typeof(AddComponentNode),
                new PropertyMetadata("", new PropertyChangedCallback(ComponentConfigurationPropertyChanged)));

        /// <summary>
        /// Gets or sets the ComponentConfiguration property.
        /// </summary>
        public string ComponentConfiguration
        {
            get
            {
                // Emitted only in Standard mode, as the second quoted argument; the Nested form
                // leaves it out.
                return (string)this.GetValue(ComponentConfigurationProperty);
            }
            set { this.SetValue(ComponentConfigurationProperty, value); }
        }

        /// <summary>
        /// Handles changes to the ComponentConfiguration property.
        /// </summary>
        private static void ComponentConfigurationPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddComponentNode target = (AddComponentNode)obj;
            target.NotifyPropertyChanged(ComponentConfigurationProperty);
            // In Nested mode this still calls SetRuleText, but the rebuilt text comes out the same
            // because the configuration is not part of that form.
            target.SetRuleText();
        }

        #endregion

        #region RelativeToID
        /// <summary>
        /// Identifies the RelativeToID dependency property.
        /// </summary>
        public static readonly DependencyProperty RelativeToIDProperty =
            DependencyProperty.Register("RelativeToID",
                typeof(string),
                typeof(AddComponentNode),
                new PropertyMetadata("", new PropertyChangedCallback(RelativeToIDPropertyChanged)));

        /// <summary>
        /// Gets or sets the RelativeToID property.
        /// </summary>
        public string RelativeToID
        {
            get
            {
                // Emitted without quotes and only when it is neither null nor empty, so the value
                // is written into the call exactly as typed.
                return (string)this.GetValue(RelativeToIDProperty);
            }
            set { this.SetValue(RelativeToIDProperty, value); }
        }

        /// <summary>
        /// Handles changes to the RelativeToID property.
        /// </summary>
        private static void RelativeToIDPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddComponentNode target = (AddComponentNode)obj;
            target.NotifyPropertyChanged(RelativeToIDProperty);
            // Going between empty and non-empty adds or removes a whole argument, which shifts
            // every later argument by one position.
            target.SetRuleText();
        }
        #endregion

        #region ComponentNewName
        /// <summary>
        /// Identifies the ComponentNewName dependency property.
        /// </summary>
        public static readonly DependencyProperty ComponentNewNameProperty =
            DependencyProperty.Register("ComponentNewName",
                typeof(string),
                typeof(AddComponentNode),
                new PropertyMetadata("", new PropertyChangedCallback(ComponentNewNamePropertyChanged)));

        /// <summary>
        /// Gets or sets the ComponentNewName property.
        /// </summary>
        public string ComponentNewName
        {
            get
            {
                // Emitted only in Standard mode, as the third quoted argument after the
                // configuration.
                return (string)this.GetValue(ComponentNewNameProperty);
            }
            set { this.SetValue(ComponentNewNameProperty, value); }
        }

        /// <summary>
        /// Handles changes to the ComponentNewName property.
        /// </summary>
        private static void ComponentNewNamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddComponentNode target = (AddComponentNode)obj;
            target.NotifyPropertyChanged(ComponentNewNameProperty);
            // In Nested mode the rebuilt text is the same, since the new name is not part of that
            // form.
            target.SetRuleText();
        }
        #endregion

        #region RuleText
        /// <summary>
        /// Identifies the RuleText dependency property.
        /// </summary>
        public static readonly DependencyProperty RuleTextProperty =
            DependencyProperty.Register("RuleText",
                typeof(string),
                typeof(AddComponentNode),
                new PropertyMetadata("", new PropertyChangedCallback(RuleTextPropertyChanged)));

        /// <summary>
        /// Gets or sets the RuleText property.
        /// </summary>
        public string RuleText
        {
            get
            {
                // Holds the output of SetRuleText; other code reads it rather than building the
                // call itself.
                return (string)this.GetValue(RuleTextProperty);
            }
            set { this.SetValue(RuleTextProperty, value); }
        }

        /// <summary>
        /// Handles changes to the RuleText property.
        /// </summary>
        private static void RuleTextPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddComponentNode target = (AddComponentNode)obj;
            // This callback only notifies and does not call SetRuleText, because SetRuleText sets
            // this property and calling it again here would start a loop.
            target.NotifyPropertyChanged(RuleTextProperty);
        }
        #endregion

        #region Name

        /// <summary>
        /// Identifies the Name dependency property.
        /// </summary>
        public static readonly DependencyProperty NameProperty =
            DependencyProperty.Register("Name",
                typeof(string),
                typeof(AddComponentNode),
                new PropertyMetadata("", new PropertyChangedCallback(NamePropertyChanged)));

        /// <summary>
        /// Gets or sets the Name property.
        /// </summary>
        public string Name
        {
            get
            {
                // Not read by SetRuleText, so the node's name has no effect on the emitted call.
                return (string)this.GetValue(NameProperty);
            }
            // A change to Name does nothing in its callback, so no PropertyChanged event is raised
            // for it.
            set { this.SetValue(NameProperty, value); }
        }

        /// <summary>
        /// Handles changes to the Name property.
        /// </summary>
        private static void NamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        { }
        #endregion

        #endregion

        #region INotifyPropertyChange

        /// <summary>
        /// Raised by NotifyPropertyChanged for listeners that follow property names instead of
        /// dependency properties; it is separate from WPF's own change tracking.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Notifies listeners that a property value has changed.
        /// </summary>
        public void NotifyPropertyChanged(string propertyName)
        {
            // With no subscribers the event is null, and nothing is raised.
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        public void NotifyPropertyChanged(DependencyProperty property)
        {
            // Uses the name the property was registered with, such as "DistanceX", so listeners
            // receive the same name as the CLR property.
            NotifyPropertyChanged(property.Name);
        }
        #endregion

        #region Constructor
        public AddComponentNode(IOutput parentOutput)
        {
            // Setting ParentOutput first ensures it is present before any later input change calls
            // SetRuleText, which reads ParentOutput.Name. RuleText stays empty until the first
            // change, because default values do not run change callbacks.
            this.ParentOutput = parentOutput;
        }
        #endregion

        public string Title
        {
            get
            {
                string returnValue;
                // Nested gets the nested-configurator title; every other Mode value falls through
                // to the standard title.
                if (this.Mode == AddComponentMode.Nested)
                    returnValue=Resources.RuleAddNestedConfiguratorComponentTitle;
                else
                    returnValue=Resources.RuleAddComponentTitle;

                return returnValue;
            }
        }

        public ObservableCollection<HelpItem> HelpItems
        {
            get
            {
                // A new collection is built on every read, so the list always matches the Mode at
                // that moment, but a caller holding an older list does not see later changes.
                ObservableCollection<HelpItem> helpList = new ObservableCollection<HelpItem>();
                ObservableCollection<HelpItem> returnValue;

                // In Standard mode the entries follow the full argument set, including the
                // configuration and new-name entries.
                if (this.Mode == AddComponentMode.Standard)
                {
                    // The heading entry comes first and is the only one given an image file name.
                    helpList.Add(new HelpItem
                    (Resources.RuleAddComponentTitle,
                    Resources.RuleAddComponentDesc, "ADDCOMPONENT.png")
                    );
                    
                    // The plane, distance and aligned entries that follow are shared word for word
                    // with the Nested list below.
                    helpList.Add(new HelpItem
                    (Resources.RuleAddComponentAsmPlaneTitle,
                    Resources.RuleAddComponentCompPathDesc)
                    );
                    helpList.Add(new HelpItem
                    (Resources.RuleAddComponentCompPlaneTitle,
                    Resources.RuleAddComponentCompPlaneDesc)
                    );
                    helpList.Add(new HelpItem
                    (Resources.RuleAddComponentDistancesTitle,
                    Resources.RuleAddComponentDistancesDesc)
                    );
                    helpList.Add(new HelpItem
                    (Resources.RuleAddComponentAlignedTitle,
                    Resources.RuleAddComponentAlignedDesc)
                    );
                    helpList.Add(new HelpItem
                    (Resources.RuleAddComponentCompPathTitle,
                    Resources.RuleAddComponentCompPathDesc)
                    );
                    // The configuration and new-name entries appear only in this branch, in line
                    // with the Standard argument list.
                    helpList.Add(new HelpItem
                    (Resources.RuleAddComponentConfigurationTitle,
                    Resources.RuleAddComponentConfigurationDesc)
                    );
                    helpList.Add(new HelpItem
                    (Resources.RuleAddComponentNewNameTitle,
                    Resources.RuleAddComponentNewNameDesc)
                    );
                    helpList.Add(new HelpItem
                    (Resources.RuleAddComponentRelativeToIDTitle,
                    Resources.RuleAddComponentRelativeToIDDesc)
                    );
                }
                else if (this.Mode == AddComponentMode.Nested)
                {
                     // The Nested list opens with its own heading entry that uses the same image
                     // file name.
                     helpList.Add(new HelpItem
                    (Resources.RuleAddNestedConfiguratorComponentTitle,
                    Resources.RuleAddNestedConfiguratorComponentDesc, "ADDCOMPONENT.png")
                    );
                    
                    helpList.Add(new HelpItem
                    (Resources.RuleAddComponentAsmPlaneTitle,
                    Resources.RuleAddComponentCompPathDesc)
                    );
                    helpList.Add(new HelpItem
                    (Resources.RuleAddComponentCompPlaneTitle,
                    Resources.RuleAddComponentCompPlaneDesc)
                    );
                    helpList.Add(new HelpItem
                    (Resources.RuleAddComponentDistancesTitle,
                    Resources.RuleAddComponentDistancesDesc)
                    );
                    helpList.Add(new HelpItem
                    (Resources.RuleAddComponentAlignedTitle,
                    Resources.RuleAddComponentAlignedDesc)
                    );
                    // The path entry here uses nested-configurator texts instead of the standard
                    // path texts, and no configuration or new-name entries follow.
                    helpList.Add(new HelpItem
                    (Resources.RuleAddNestedConfiguratorComponentCompPathTitle,
                    Resources.RuleAddNestedConfiguratorComponentCompPathDesc)
                    );
                    
                    // The RelativeToID entry is last in both lists.
                    helpList.Add(new HelpItem
                    (Resources.RuleAddComponentRelativeToIDTitle,
                    Resources.RuleAddComponentRelativeToIDDesc)
                    );
                }
                // For a Mode that is neither Standard nor Nested, this returns an empty
                // collection.
                returnValue = helpList;

                return returnValue;
            }
        }

        public void SetRuleText()
        {
            // Rebuilds the whole call from scratch on every change instead of patching the old
            // text. For example, with ParentOutput.Name "Asm", Standard mode, path "Part1",
            // configuration "Default", new name "P1", no RelativeToID, all six planes "Front",
            // "Top", "Right", only AlignedX set and distances 10, 0 and 2.5, the result is
            // Asm.AddComponent("Part1", "Default", "P1", "Front", "Top", "Right", "Front", "Top",
            // "Right", True, False, False, 10, 0, 2.5).
            StringBuilder ruleTextStringBuilder = new StringBuilder();

            // This is where a null ParentOutput would throw, and every input's change callback
            // leads here.
            ruleTextStringBuilder.Append(this.ParentOutput.Name);
            ruleTextStringBuilder.Append(".");
            // The mode-specific head writes the call name and its leading text arguments, each
            // followed by a comma and a space, so the shared tail can continue the list.
            if (this.Mode == AddComponentMode.Standard)
            {
                ruleTextStringBuilder.Append("AddComponent(");
                ruleTextStringBuilder.Append("\"" + this.ComponentPath + "\", ");
                ruleTextStringBuilder.Append("\"" + this.ComponentConfiguration + "\", ");
                ruleTextStringBuilder.Append("\"" + this.ComponentNewName + "\", ");
            }
            else if (this.Mode == AddComponentMode.Nested)
            {
                // With the inputs from the example above in Nested mode, this gives
                // Asm.AddNestedConfiguratorComponent("Part1", "Front", ...), which has neither
                // configuration nor new name.
                ruleTextStringBuilder.Append("AddNestedConfiguratorComponent(");
                ruleTextStringBuilder.Append("\"" + this.ComponentPath + "\", ");
            }

            // With RelativeToID "c2", the Standard example becomes ... "P1", c2, "Front", ...;
            // with an empty RelativeToID the argument is left out entirely.
            if (!string.IsNullOrEmpty(this.RelativeToID))
            {
                ruleTextStringBuilder.Append(this.RelativeToID + ", ");
            }
            // Each plane name is wrapped in double quotes with no escaping, so the text inside the
            // quotes is exactly the property value.
            ruleTextStringBuilder.Append("\"" + this.AsmPlaneX + "\", ");
            ruleTextStringBuilder.Append("\"" + this.AsmPlaneY + "\", ");
            ruleTextStringBuilder.Append("\"" + this.AsmPlaneZ + "\", ");
            ruleTextStringBuilder.Append("\"" + this.CompPlaneX + "\", ");
            ruleTextStringBuilder.Append("\"" + this.CompPlaneY + "\", ");
            ruleTextStringBuilder.Append("\"" + this.CompPlaneZ + "\", ");
            // The three flags are written as True or False with no quotes.
            ruleTextStringBuilder.Append(Convert.ToString(this.AlignedX) + ", ");
            ruleTextStringBuilder.Append(Convert.ToString(this.AlignedY) + ", ");
            ruleTextStringBuilder.Append(Convert.ToString(this.AlignedZ) + ", ");
            // The distances are written with the invariant culture's number format, so 2.5 is
            // "2.5" under any culture, in X, Y, Z order.
            ruleTextStringBuilder.Append(Convert.ToString(this.DistanceX, CultureInfo.InvariantCulture) + ", ");
            ruleTextStringBuilder.Append(Convert.ToString(this.DistanceY, CultureInfo.InvariantCulture) + ", ");
            // DistanceZ gets no trailing separator, so the closing parenthesis follows it
            // directly.
            ruleTextStringBuilder.Append(Convert.ToString(this.DistanceZ, CultureInfo.InvariantCulture));

            ruleTextStringBuilder.Append(")");
            // Assigning RuleText runs RuleTextPropertyChanged only when the new text differs from
            // the stored one, and bound views then refresh.
            this.RuleText = ruleTextStringBuilder.ToString();
        }
        
    }
}
