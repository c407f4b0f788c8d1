/*
 * Reflects over a configurator project's object graph and writes Visual Basic source text for it.
 * AddProject is the single path through the code. It creates a ClassCodePack for the root, and
 * AddKBObject then walks properties, collections, events and rule functions recursively. The walk
 * fills named StringBuilder sections of that pack, and of child packs for objects that define
 * their own class; BuildCodeStringFromCodePack then lays those sections out in a fixed order. The
 * m_forHeader and m_forFooter flags are set by the public entry methods right before AddProject
 * and are read by both the walk and the layout, so a header, a footer or the full class all come
 * from the same walk.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Reflection;
using System.IO;
using Microsoft.VisualBasic;
using ActiproSoftware.SyntaxEditor;
using System.Diagnostics;
using System.ComponentModel;
using System.Threading;
using System.Windows.Media;

namespace Engine
{
    /// <summary>
    /// Each public entry method sets the mode flags before walking, so calls made on one instance
    /// overwrite each other's mode.
    /// </summary>
    public class ConfiguratorCodeGenerator
    {
        /// <summary>
        /// Chooses which sections GetHeader and GetFooter emit; a header and a footer of the same
        /// mode fit together around text placed between them.
        /// </summary>
        public enum HeaderFooterMode
        {
            RuleMode,
            RawCodeMode
        }

        /// <summary>
        /// Every generated line ends with the platform line ending; AddIndentedString and
        /// AddString100Limit use Environment.NewLine directly to the same effect.
        /// </summary>
        string newLine = Environment.NewLine;

        /// <summary>
        /// When true, event handlers are written whatever their IncludeInFile file type; properties
        /// are still filtered by m_fileType.
        /// </summary>
        bool m_addAllRules = false;
        HeaderFooterMode m_headerFooterMode = HeaderFooterMode.RuleMode;
        /// <summary>
        /// Properties and events whose IncludeInFile type is neither this value nor Both are left
        /// out, and the SQL update method is written only for kbc or Both.
        /// </summary>
        IncludeInFileAttribute.FileTypeEnum m_fileType;
        ConfiguratorProject m_rootConfigurator;

        /// <summary>
        /// Only stores the settings; no text is generated until one of the Get methods or
        /// WriteToFile is called.
        /// </summary>
        public ConfiguratorCodeGenerator(ConfiguratorProject configurator, IncludeInFileAttribute.FileTypeEnum fileType, Boolean addAllRules = false)
        {
            m_fileType = fileType;
            m_addAllRules = addAllRules;
            m_rootConfigurator = configurator;
        }

        /// <summary>
        /// Returns null when there is no project. Otherwise it clears both flags, so the walk
        /// includes rules and the layout writes imports and the complete class.
        /// </summary>
        public String GetCodeString()
        {
            if (m_rootConfigurator == null) return null;
            m_forHeader = false;
            m_forFooter = false;

            StringBuilder sb = new StringBuilder();
            AddProject(ref sb);

            return sb.ToString();
        }

        //-------------------------------------------------------------------------------------
        public Boolean WriteToFile(String Filename)
        {
            try
            {
                File.WriteAllText(Filename, GetCodeString());
                return true;
            }
            catch (Exception e)
            {
                KBMessage.ShowError(Properties.Resources.ErrorSavingConfigurator, e);
                return false;
            }
        }

        /// <summary>
        /// Set only by GetCodeString, GetHeader and GetFooter immediately before AddProject, and
        /// read by AddProject, AddKBObject and BuildCodeStringFromCodePack; at most one of the two
        /// is true.
        /// </summary>
        Boolean m_forHeader = false;
        Boolean m_forFooter = false;

        /// <summary>
        /// In header mode AddKBObject skips event handlers and rule functions. The header holds
        /// imports, the class opening, raw code, declarations and an empty constructor in RuleMode,
        /// or only imports and the class line in RawCodeMode.
        /// </summary>
        public String GetHeader(HeaderFooterMode mode)
        {
            m_forHeader = true;
            m_forFooter = false;
            m_headerFooterMode = mode;

            StringBuilder sb = new StringBuilder();
            AddProject(ref sb);

            return sb.ToString();
        }

        /// <summary>
        /// Footer output never starts with imports, because AddProject writes them only when
        /// m_forFooter is false. RuleMode writes only End Class; RawCodeMode writes the
        /// declarations, an empty constructor and End Class.
        /// </summary>
        public String GetFooter(HeaderFooterMode mode)
        {
            m_forHeader = false;
            m_forFooter = true;
            m_headerFooterMode = mode;

            StringBuilder sb = new StringBuilder();
            AddProject(ref sb);

            return sb.ToString();
        }

        /// <summary>
        /// The root project is its own pack's KBO, so AddKBObject writes the root's members into
        /// this pack instead of creating a child pack. The pack must be fully filled before the
        /// layout step reads it.
        /// </summary>
        private void AddProject(ref StringBuilder sb)
        {
            if (!m_forFooter) AddImports(ref sb);

            IKBObject kbo = m_rootConfigurator;
            // Reads the first KBObjectAttribute on the runtime type, inherited ones included; this
            // attribute controls class definition, constructor text and declaration style.
            KBObjectAttribute kboAtt = (KBObjectAttribute)GetAttributeOfType(m_rootConfigurator.GetType(), typeof(KBObjectAttribute));

            ClassCodePack codePack = new ClassCodePack(kbo, kboAtt);

            AddKBObject(kbo, kboAtt, codePack);
            BuildCodeStringFromCodePack(codePack, ref sb);
        }

        /// <summary>
        /// Returns null when the type carries no attribute of that kind; when it carries several,
        /// the first one returned by reflection wins.
        /// </summary>
        private Object GetAttributeOfType(Type objectType, Type attributeType)
        {
            Object[] attributes = objectType.GetCustomAttributes(attributeType, true);
            if (attributes.Count() == 0)
                return null;

            return attributes[0];
        }

        /// <summary>
        /// The fixed namespace imports come first, then each user import from the project
        /// normalized by ImportifyString, then a blank line before the class.
        /// </summary>
        private void AddImports(ref StringBuilder sb)
        {
            sb.Append("Imports Engine" + newLine);
            sb.Append("Imports System" + newLine);
            sb.Append("Imports Microsoft.VisualBasic" + newLine);
            sb.Append("Imports System.Math" + newLine);
            sb.Append("Imports System.Data" + newLine);
            sb.Append("Imports SolidWorks.Interop.sldworks" + newLine);

            foreach (StringClass imp in m_rootConfigurator.Imports)
                sb.Append(ImportifyString(imp.Value) + newLine);

            sb.Append(newLine);
        }

        private void OpenClass(IKBObject kbo, KBObjectAttribute kboAtt, ref StringBuilder sb)
        {
            // The generated class name is the object name plus "Class", so an object named Pump
            // gives "Public Class PumpClass". DeclareKBObject relies on the same suffix when it
            // writes "New PumpClass".
            sb.Append("Public Class " + kbo.Name + "Class" + newLine);
            if (!String.IsNullOrEmpty(kboAtt.ClassDefInheritFrom))
                sb.Append("\t" + "Inherits " + kboAtt.ClassDefInheritFrom + newLine);
            sb.Append(newLine);
        }

        private void CloseClass(ref StringBuilder sb)
        {
            sb.Append("End Class" + newLine);
        }

        private void OpenConstructor(IKBObject kbo, KBObjectAttribute kboAtt, ref StringBuilder sb, String Indent)
        {
            // Both argument lists are taken from the attribute's strings and inserted unchanged;
            // an empty constructor string gives "Public Sub New()".
            sb.Append(Indent + "Public Sub New(" + kboAtt.ClassDefConstructorArgumentString + ")" + newLine);
            sb.Append(Indent + "\t" + "MyBase.New(" + kboAtt.ClassDefMyBaseNewArgumentString + ")" + newLine + newLine);
        }

        private void CloseConstructor(ref System.Text.StringBuilder sb, String Indent)
        {
            sb.Append(Indent + "End Sub" + newLine);
        }

        /// <summary>
        /// These marker comment lines bracket the raw code, the handler attachment lines and the
        /// rule procedures in the generated text.
        /// </summary>
        private void AddBeginHandlerStatement(ref StringBuilder sb)
        {
            sb.Append("'------------BeginRules-----------" + newLine);
        }

        private void AddCloseHandlerStatement(ref StringBuilder sb)
        {
            sb.Append("'-----------EndRules----------" + newLine);
        }

        /// <summary>
        /// The header and footer branches use only the root pack and return before any child pack
        /// is visited. The full layout order is: class line, marked raw code, declarations, the
        /// constructor with its body, marked AddHandler lines and the end part, then marked rule
        /// procedures, then each child pack recursively as a class nested inside this one, and
        /// finally End Class.
        /// </summary>
        private void BuildCodeStringFromCodePack(ClassCodePack codePack, ref StringBuilder sb)
        {
            if (m_forHeader)
            {
                // A RuleMode header leaves the class open and gives the constructor no body; a
                // later RuleMode footer closes the class with End Class.
                if (m_headerFooterMode == HeaderFooterMode.RuleMode)
                {
                    OpenClass(codePack.KBO, codePack.KBOAtt, ref sb);

                    AddBeginHandlerStatement(ref sb);
                    AddIndentedString(codePack.RawCode.ToString(), "\t", sb);
                    AddCloseHandlerStatement(ref sb);

                    AddIndentedString(codePack.Declarations.ToString(), "\t", sb);

                    sb.Append(newLine);
                    OpenConstructor(codePack.KBO, codePack.KBOAtt, ref sb, "\t");
                    CloseConstructor(ref sb, "\t");

                    return;
                }
                else if (m_headerFooterMode == HeaderFooterMode.RawCodeMode)
                {
                    OpenClass(codePack.KBO, codePack.KBOAtt, ref sb);
                    return;
                }
            }
            else if (m_forFooter)
            {
                if (m_headerFooterMode == HeaderFooterMode.RuleMode)
                {
                    CloseClass(ref sb);
                    return;
                }
                else if (m_headerFooterMode == HeaderFooterMode.RawCodeMode)
                {
                    // RawCodeMode splits the class differently. The header is only the class line,
                    // and the footer carries the declarations and an empty constructor before
                    // closing the class.
                    AddIndentedString(codePack.Declarations.ToString(), "\t", sb);

                    sb.Append(newLine);
                    OpenConstructor(codePack.KBO, codePack.KBOAtt, ref sb, "\t");
                    CloseConstructor(ref sb, "\t");

                    CloseClass(ref sb);
                    return;
                }
            }
            
            // Reached only when neither flag is set, that is, from GetCodeString.
            OpenClass(codePack.KBO, codePack.KBOAtt, ref sb);

            AddBeginHandlerStatement(ref sb);
            AddIndentedString(codePack.RawCode.ToString(), "\t", sb);
            AddCloseHandlerStatement(ref sb);

            AddIndentedString(codePack.Declarations.ToString(), "\t", sb);

            sb.Append(newLine);
            OpenConstructor(codePack.KBO, codePack.KBOAtt, ref sb, "\t");
            // Constructor body lines are indented by two tabs because they sit inside the
            // constructor, which sits inside the class.
            AddIndentedString(codePack.Constructor.ToString(), "\t" + "\t", sb);

            sb.Append(newLine);
            AddBeginHandlerStatement(ref sb);
            // Handlers are attached after the constructor body has created local objects and
            // assigned properties, because the AddHandler lines refer to those names.
            AddIndentedString(codePack.ConstructorAddHandlers.ToString(), "\t" + "\t", sb);
            AddCloseHandlerStatement(ref sb);

            sb.Append(newLine);
            // ConstructorEnd comes last. For the project it holds "Initializing = false", so that
            // statement runs after objects are built and handlers are attached.
            AddIndentedString(codePack.ConstructorEnd.ToString(), "\t" + "\t", sb);

            CloseConstructor(ref sb, "\t");

            AddBeginHandlerStatement(ref sb);

            AddIndentedString(codePack.Rules.ToString(), "\t", sb);
            AddCloseHandlerStatement(ref sb);

            // Child classes are written before End Class, so they become nested types of the
            // enclosing generated class.
            foreach (ClassCodePack addMe in codePack.ChildCodePacks)
                BuildCodeStringFromCodePack(addMe, ref sb);

            CloseClass(ref sb);
        }

        /// <summary>
        /// Decides which pack an object writes into. An object whose attribute sets DefineClass
        /// gets a new pack unless it is already that pack's object; otherwise everything goes into
        /// the caller's pack. The declaration always goes into the caller's pack, because the
        /// variable for the object lives in the enclosing class.
        /// </summary>
        private void AddKBObject(IKBObject kbo, KBObjectAttribute kboAtt, ClassCodePack codePack)
        {
            ClassCodePack newClassCodePack = null;
            if (kboAtt.DefineClass && !Object.Equals(kbo, codePack.KBO))
                newClassCodePack = new ClassCodePack(kbo, kboAtt);
            else
                newClassCodePack = codePack;

            // Only user-defined objects other than the root get a declaration; for the others,
            // only their property values are written.
            if (!Object.Equals(kbo, m_rootConfigurator) && kbo.UserDefined)
                DeclareKBObject(kbo, kboAtt, ref codePack);

            AddProperties(kbo, newClassCodePack);

            // Headers leave out event handlers and rule functions, so AddRules runs only for full
            // and footer output.
            if (!m_forHeader) AddRules(kbo, ref newClassCodePack);

            if (kbo is ConfiguratorProject)
            {
                // Added to ConstructorEnd rather than Constructor, so it lands after the handler
                // block in the generated constructor.
                SetInitializingToFalse(newClassCodePack.ConstructorEnd);

                ConfiguratorProject config = (ConfiguratorProject)kbo;
                AddUpdateSQLMethod(ref config, newClassCodePack.Rules);
                newClassCodePack.RawCode.Append(config.RawCode);//this happens at the end so that ruleoutput actions can be added to the update sql method
            }

            // The child pack is attached only after its whole subtree has been walked, so the
            // layout sees it complete. Child packs appear in the order their objects are visited.
            if (kboAtt.DefineClass && !Object.Equals(kbo, codePack.KBO))
                codePack.ChildCodePacks.Add(newClassCodePack);
        }

        private void AddRules(IKBObject kbo, ref ClassCodePack codePack)
        {
            // Objects that are not ICodeOwner carry no rules and are skipped without output.
            ICodeOwner codeOwner = kbo as ICodeOwner;
            if (codeOwner != null)
            {
                AddEventHandlers(codeOwner, ref codePack);
                AddRuleFunctions(codeOwner, ref codePack);
            }
        }

        /// <summary>
        /// A public declaration becomes a WithEvents field in the class declarations, so that its
        /// events can be handled; otherwise a local Dim is written into the constructor. For
        /// example, a public object Motor with DefineClass gives "Public WithEvents Motor As New
        /// MotorClass(...)".
        /// </summary>
        private void DeclareKBObject(IKBObject kbo, KBObjectAttribute kboAtt, ref ClassCodePack codePack)
        {
            Debug.Assert(kbo != null);
            Debug.Assert(kboAtt != null);
            Debug.Assert(codePack != null);

            StringBuilder sb;
            if (kboAtt.PublicDeclaration)
            {
                sb = codePack.Declarations;
                sb.Append("Public WithEvents " + GetKBOName(kbo, codePack.KBO) + " As ");
            }
            else
            {
                sb = codePack.Constructor;
                sb.Append("Dim " + GetKBOName(kbo, codePack.KBO) + " As ");
            }

            if (kboAtt.DefineClass)
                sb.Append("New " + GetKBOName(kbo, codePack.KBO) + "Class");
            else
                sb.Append("New " + GetTypeName(kbo.GetType()));

            // Generic model types get a VB type argument list, so a List<string> becomes "New
            // System.Collections.Generic.List(Of System.String)", followed by the constructor
            // argument list.
            if (kbo.GetType().IsGenericType)
            {
                sb.Append("(");

                Type[] genericArguments = kbo.GetType().GetGenericArguments();
                for (int i = 0; i < genericArguments.Length; i++)
                {
                    Type genericArgument = genericArguments[i];
                    sb.Append((i == 0 ? "Of " : "") + GetTypeName(genericArgument));

                    if (i < genericArguments.Length - 1)
                        sb.Append(", ");
                }
                sb.Append(")");
            }

            sb.Append("(");
            // Each entry names a property whose current value becomes the argument. An entry
            // starting with "$" is copied literally without the "$", so "$Me" writes Me.
            foreach (String conName in kboAtt.ConstructorArgumentProperties)
            {
                if (conName.StartsWith("$"))
                {
                    sb.Append(conName.Substring(1));
                    continue;
                }

                PropertyInfo conProperty = kbo.GetType().GetProperty(conName);
                Debug.Assert((conProperty != null), "The property '" + conName + "' declared as a constructor argument of type '"
                    + kbo.GetType().ToString()
                    + "' could not be found");
                if (conProperty == null)
                    return;

                Object o = conProperty.GetValue(kbo, null);
                object[] atts = conProperty.GetCustomAttributes(false);
                // A property marked for special treatment is written by AddSpecial instead of as a
                // plain value.
                List<object> specialAtts = atts.Where(att => att.GetType().Equals(typeof(KBSpecialTreatmentAttribute))).ToList();

                KBSpecialTreatmentAttribute kbSpecialAtt = null;
                if (specialAtts.Count > 0)
                {
                    kbSpecialAtt = (KBSpecialTreatmentAttribute)specialAtts.First();
                    if (kbSpecialAtt != null)
                        AddSpecial(kbSpecialAtt, kbo, sb, conProperty);
                }
                else
                    AddObjectValue(o, codePack.KBO, sb);

                // A comma follows every argument except the one whose name equals the last entry.
                if (conName != kboAtt.ConstructorArgumentProperties.Last())
                    sb.Append(", ");
            }
            sb.Append(")");


            sb.Append(newLine);
        }

        /// <summary>
        /// Collects the properties to write for one object, each with its sort order and the
        /// attributes that change how it is written. Only the first attribute of each kind is used.
        /// </summary>
        private List<KBProperty> GetProperties(IKBObject kbo)
        {
            List<KBProperty> properties = new List<KBProperty>();

            if (kbo == null)
                return properties;

            PropertyInfo[] allTypeProperties = kbo.GetType().GetProperties();
            foreach (PropertyInfo pi in allTypeProperties)
            {
                object[] atts = pi.GetCustomAttributes(false);

                // An object that is not user defined contributes only the properties explicitly
                // marked IncludeWhenNotUserDefined.
                if (!kbo.UserDefined)
                {
                    List<object> idwuAtts = atts.Where(att => att.GetType().Equals(typeof(IncludeWhenNotUserDefinedAttribute))).ToList();
                    if (idwuAtts.Count() == 0)
                        continue;
                }

                List<object> configFileAtts = atts.Where(att => att.GetType().Equals(typeof(IncludeInFileAttribute))).ToList();
                if (configFileAtts.Count() == 0)
                    continue;

                //we just want the first one;-
                IncludeInFileAttribute configFileAtt = (IncludeInFileAttribute)configFileAtts[0];
                IncludeInFileAttribute.FileTypeEnum fileType = configFileAtt.FileType;

                if (fileType == IncludeInFileAttribute.FileTypeEnum.None)
                    continue;

                // Keeps the properties meant for the target file type or for both file types.
                if (!(fileType == this.m_fileType || fileType == IncludeInFileAttribute.FileTypeEnum.Both))
                    continue;

                List<object> specialAtts = atts.Where(att => att.GetType().Equals(typeof(KBSpecialTreatmentAttribute))).ToList();
                KBSpecialTreatmentAttribute kbSpecialAtt = null;
                if (specialAtts.Count > 0)
                    kbSpecialAtt = (KBSpecialTreatmentAttribute)specialAtts.First();

                List<object> defaultAtts = atts.Where(att => att.GetType().Equals(typeof(DefaultValueAttribute))).ToList();
                DefaultValueAttribute defaultValueAtt = null;
                if (defaultAtts.Count > 0)
                    defaultValueAtt = (DefaultValueAttribute)defaultAtts[0];

                List<object> alwaysIncAtts = atts.Where(att => att.GetType().Equals(typeof(AlwaysIncludeAttribute))).ToList();
                AlwaysIncludeAttribute alwaysIncAtt = null;
                if (alwaysIncAtts.Count > 0)
                    alwaysIncAtt = (AlwaysIncludeAttribute)alwaysIncAtts[0];

                // No attribute except IncludeInFile is required. Missing special, default or
                // always-include attributes stay null, and AddProperty treats null as absent.
                properties.Add(new KBProperty
                    {
                        Order = configFileAtt.Order,
                        PropInfo = pi,
                        KBSpecialAtt = kbSpecialAtt,
                        DefaultValueAtt = defaultValueAtt,
                        AlwaysInclude = alwaysIncAtt
                    }
                );
            }

            return properties;
        }

        /// <summary>
        /// Properties are written in ascending Order. List.Sort is not stable, so properties that
        /// share an Order value may come out in any sequence.
        /// </summary>
        private void AddProperties(IKBObject kbo, ClassCodePack codePack)
        {
            Debug.Assert(kbo != null);
            Debug.Assert(codePack != null);

            if (kbo == null)
                return;

            List<KBProperty> kbProperties = GetProperties(kbo);

            kbProperties.Sort(CompareKBProperties);

            //enumerate the properties
            foreach (KBProperty kbp in kbProperties)
            {
                Object o = kbp.PropInfo.GetValue(kbo, null);
                // Strings implement IEnumerable but are single values, so they are excluded here
                // and written as literals by AddProperty.
                if (o is IEnumerable && o as string == null)
                    AddEnumerable(kbo, ref codePack, kbp);
                else
                    AddProperty(kbo, ref codePack, kbp);
            }
        }

        /// <summary>
        /// Writes one property assignment into the constructor, or nothing. Read-only properties
        /// are skipped because no assignment can be written for them.
        /// </summary>
        private void AddProperty(IKBObject kbo, ref ClassCodePack codePack, KBProperty kbp)
        {
            if (!kbp.PropInfo.CanWrite)
                return;

            if (kbp.KBSpecialAtt != null)
            {
                AddSpecial(kbp.KBSpecialAtt, kbo, codePack.Constructor, kbp.PropInfo);
                return;
            }

            Object propVal = kbp.PropInfo.GetValue(kbo, null);
            Type elementType = kbp.PropInfo.PropertyType;
            // The runtime type is preferred over the declared type, so a property declared as an
            // interface still finds the KBObjectAttribute of the concrete object it holds.
            if (propVal != null)
                elementType = propVal.GetType();

            // Values equal to the DefaultValueAttribute value are left out. Without that attribute
            // the default is null, so null values are also left out. Object.Equals compares the
            // boxed values, so DefaultValue(0) on an int property set to 0 skips the line.
            // AlwaysInclude bypasses this check.
            if (kbp.AlwaysInclude == null)
            {
                //don't bother if equal to the default;-
                Object defaultValue = null;
                if (kbp.DefaultValueAtt != null)
                    defaultValue = kbp.DefaultValueAtt.Value;

                if (Object.Equals(propVal, defaultValue))
                    return;
            }

            //handling for properties that are IKBObjects
            IKBObject propKBO = propVal as IKBObject;
            KBObjectAttribute propKBOAtt = GetAttributeOfType(elementType, typeof(KBObjectAttribute)) as KBObjectAttribute;
            // A property that holds a model object is walked as an object of its own, and the
            // property is then assigned by name, for example "Pump.Motor = Motor", unless the
            // object adds itself to its parent collection.
            if (propKBOAtt != null)
            {
                AddKBObject(propKBO, propKBOAtt, codePack);

                if (!propKBOAtt.DoIAddMyselfToParentCollection)
                {
                    codePack.Constructor.Append(GetPropertyParentPrefix(kbo) + GetKBOName(kbo, codePack.KBO) + "." + kbp.PropInfo.Name + " = " + propKBO.Name + newLine);
                }
            }
            else
            {
                // A plain value is written as "Owner.Property = literal", where Owner becomes Me
                // when the object is the class's own object; AddObjectValue supplies the literal.
                codePack.Constructor.Append(GetPropertyParentPrefix(kbo) + GetKBOName(kbo, codePack.KBO) + "." + kbp.PropInfo.Name + " = ");
                AddObjectValue(kbp.PropInfo.GetValue(kbo, null), codePack.KBO, codePack.Constructor);
                codePack.Constructor.Append(newLine);
            }
        }

        private String GetPropertyParentPrefix(IKBObject kbo)
        {
            if (!kbo.UserDefined)//these aren't declared but are part of the configurator file
                return "";
            return "";
        }

        /// <summary>
        /// Writes a treatment-specific expression into sb at the current position. DeclareKBObject
        /// uses it for constructor arguments, passing the declaration line it is building, and
        /// AddProperty uses it for property values, passing the constructor text. Unknown treatment
        /// IDs write nothing.
        /// </summary>
        private void AddSpecial(KBSpecialTreatmentAttribute kbSpecialAtt, IKBObject kbo, StringBuilder sb,
            PropertyInfo propInfo)
        {
            Debug.Assert(kbSpecialAtt != null);

            //To add another treatment, put the code that handles it in the switch statement below.

            switch (kbSpecialAtt.TreatmentID)
            {

                case KBSpecialTreatmentAttribute.TreatmentIDEnum.MasterListCellCallback:
                    Debug.Assert(kbo as IMasterListCell != null);
                    IMasterListCell mlc = (IMasterListCell)kbo;
                    // A cell that has a rule gets a delegate to its generated rule function, named
                    // by FunctionName; a cell without a rule gets Nothing.
                    if (mlc.HasRule)
                        sb.Append("New MasterListCellValueDelegate(AddressOf " + mlc.FunctionName + ")");
                    else
                        sb.Append("Nothing");
                    break;
                default:
                    break;
            }

        }

        /// <summary>
        /// Handles each event that passes the file filter and carries a RuleEventAttribute. It
        /// writes an AddHandler line into ConstructorAddHandlers and the handler Sub into Rules,
        /// and records where the user code sits. Handlers are named owner_event, so the project's
        /// OnChange becomes Me_OnChange.
        /// </summary>
        private void AddEventHandlers(ICodeOwner o, ref ClassCodePack codePack)
        {
            EventInfo[] rootEvents = o.GetType().GetEvents();

            Boolean AddedSpacerCode = false;

            String ownerName;
            // The project is the generated class itself, so its events are attached through Me;
            // other owners are referred to by their declared names.
            if (o is ConfiguratorProject)
                ownerName = "Me";
            else
                ownerName = o.Name;

            EventInfo[] events = o.GetType().GetEvents();
            foreach (EventInfo e in events)
            {
                //ignore event if it is filtered
                Object[] atts = e.GetCustomAttributes(false);
                List<object> configFileAtts = atts.Where(att => att.GetType().Equals(typeof(IncludeInFileAttribute))).ToList();
                if (configFileAtts.Count() == 0)
                    continue;

                //we just want the first one;-
                if (!m_addAllRules)
                {
                    IncludeInFileAttribute configFileAtt = (IncludeInFileAttribute)configFileAtts[0];
                    IncludeInFileAttribute.FileTypeEnum fileType = configFileAtt.FileType;

                    if (fileType == IncludeInFileAttribute.FileTypeEnum.None)
                        continue;

                    if (!(fileType == this.m_fileType || fileType == IncludeInFileAttribute.FileTypeEnum.Both))
                        continue;
                }

                //see if this event has code
                List<object> codeLinesAtts = atts.Where(att => att.GetType().Equals(typeof(RuleEventAttribute))).ToList();
                if (codeLinesAtts.Count() == 0)
                    continue;
                RuleEventAttribute evAtt = (RuleEventAttribute)codeLinesAtts[0];

                if (evAtt == null)
                    continue;

                // The user code for an event lives in a property named after the event plus
                // "Code", so event OnChange reads OnChangeCode.
                PropertyInfo p = o.GetType().GetProperty(e.Name + "Code");

                //we have to have a code line property for this rule event
                if (p == null)
                {
                    Debug.Assert(false, "could not find rule event code property for " + ownerName + "." + e.Name);
                    continue;
                }

                String rawCode = p.GetValue(o, null).ToString();

                // An event without code produces neither an AddHandler line nor a Sub.
                if (String.IsNullOrEmpty(rawCode))
                    continue;

                // The heading for an owner is written once, before its first handler, so an owner
                // with no handler code gets no heading.
                if (!AddedSpacerCode)
                {
                    codePack.Rules.Append("'----------------------------------------------------------" + newLine);
                    codePack.Rules.Append("' " + ownerName + " Events" + newLine);
                    codePack.Rules.Append("'----------------------------------------------------------" + newLine);
                    AddedSpacerCode = true;
                }


                //add to handles
                String handler = ownerName + "_" + e.Name;
                codePack.ConstructorAddHandlers.Append("AddHandler " + ownerName + "." + e.Name + ", " +
                                  "AddressOf " + handler + newLine);

                //add to handler code
                codePack.Rules.Append("Sub " + handler + "(" + evAtt.ArgumentString + ")" + newLine);

                // Records the line span of the user code within this pack's Rules text. If Rules
                // counts 12 lines after the Sub line, CodeLineStart is 13, and CodeLineEnd is the
                // count after the code is appended. The span is relative to the Rules section, not
                // to the final file.
                o.CodeLineStart = (UtilityFunctions.GetLineCountOfString(codePack.Rules.ToString()) + 1);
                AddIndentedString(rawCode, "\t", codePack.Rules);
                o.CodeLineEnd = (UtilityFunctions.GetLineCountOfString(codePack.Rules.ToString()));
                
                codePack.Rules.Append("End Sub" + newLine + newLine);

                // The owner is added once for each handler written, so an owner with two handlers
                // appears twice.
                codePack.CodeOwners.Add(o);
            }
        }

        /// <summary>
        /// Writes one VB Function for each property that carries a RuleFunctionAttribute. Unlike
        /// events, these are not filtered by file type, and they are written even when the code is
        /// empty, which FunctionifyString turns into "Return Nothing".
        /// </summary>
        private void AddRuleFunctions(ICodeOwner o, ref ClassCodePack codePack)
        {
            Boolean AddedSpacerCode = false;

            String ownerName;
            if (o is ConfiguratorProject)
                ownerName = "Me";
            else
                ownerName = o.Name;

            PropertyInfo[] properties = o.GetType().GetProperties();
            foreach (PropertyInfo p in properties)
            {
                //see if this property is a rule function
                Object[] atts = p.GetCustomAttributes(false);
                List<object> codeLinesAtts = atts.Where(att => att.GetType().Equals(typeof(RuleFunctionAttribute))).ToList();
                if (codeLinesAtts.Count() == 0)
                    continue;
                RuleFunctionAttribute ruleFuncAtt = (RuleFunctionAttribute)codeLinesAtts[0];

                if (ruleFuncAtt == null)
                    continue;

                //see if another property is preventing this function from being included
                if (!String.IsNullOrEmpty(ruleFuncAtt.OkToAddPropertyName))
                {
                    PropertyInfo andWithPi = o.GetType().GetProperty(ruleFuncAtt.OkToAddPropertyName);
                    if (andWithPi != null)
                    {
                        Boolean andWith = (Boolean)andWithPi.GetValue(o, null);

                        if (!andWith)
                            continue;
                    }
                }

                String rawCode = p.GetValue(o, null).ToString();

                if (!AddedSpacerCode)
                {
                    codePack.Rules.Append("'----------------------------------------------------------" + newLine);
                    codePack.Rules.Append("' " + ownerName + " Rule Functions" + newLine);
                    codePack.Rules.Append("'----------------------------------------------------------" + newLine);
                    AddedSpacerCode = true;
                }

                //add to handler code
                codePack.Rules.Append(GetRuleFunctionHeader(ruleFuncAtt, o));
                // The body is indented by two tabs because it sits inside the Try block opened by
                // GetRuleFunctionHeader.
                AddIndentedString(FunctionifyString(rawCode), "\t" + "\t", codePack.Rules);
                codePack.Rules.Append(GetRuleFunctionFooter(ruleFuncAtt, o.Name) + newLine + newLine);
            }
        }

        /// <summary>
        /// Writes a collection property as one Add call per element into the constructor. A
        /// collection that is itself a model object is first walked through AddKBObject.
        /// </summary>
        private void AddEnumerable(IKBObject kbo, ref ClassCodePack codePack, KBProperty kbp)
        {
            Object propVal_ = kbp.PropInfo.GetValue(kbo, null);
            IKBObject propKBO_ = propVal_ as IKBObject; 
            KBObjectAttribute propKBOAtt_ = (KBObjectAttribute)GetAttributeOfType(kbp.PropInfo.PropertyType, typeof(KBObjectAttribute)); 

            //this is an IKBObject
            if (propKBO_ != null && propKBOAtt_ != null)
                AddKBObject(propKBO_, propKBOAtt_, codePack);

            //figure out the element type of the enumerable
            Type elementType = null;
            // The element type comes from the property type's first generic argument, then from
            // its base type's first generic argument (as for a class deriving from a generic
            // list), and otherwise from the array element type.
            if (kbp.PropInfo.PropertyType.IsGenericType)
                elementType = kbp.PropInfo.PropertyType.GetGenericArguments()[0];
            else if (kbp.PropInfo.PropertyType.BaseType != null && kbp.PropInfo.PropertyType.BaseType.IsGenericType)
                elementType = kbp.PropInfo.PropertyType.BaseType.GetGenericArguments()[0];
            else
                elementType = kbp.PropInfo.PropertyType.GetElementType();

            Debug.Assert(elementType != null);

            //is the enumerable's element type an IKBObject ek?;-)
            Type iKBObjectInterface = elementType.GetInterface("IKBObject", true);
            KBObjectAttribute elementKBOAtt = (KBObjectAttribute)GetAttributeOfType(elementType, typeof(KBObjectAttribute));

            // Model elements are walked as objects. They are added by name, for example
            // "Me.Fields.Add(Speed)", only when they do not add themselves and are user defined,
            // because only user-defined objects get a declaration.
            if (elementKBOAtt != null)
            {
                IEnumerable enumerable = (IEnumerable)kbp.PropInfo.GetValue(kbo, null);
                foreach (IKBObject childKBO in enumerable)
                {
                    AddKBObject(childKBO, elementKBOAtt, codePack);

                    //enumerables of IKBObjects must use their smple constructors;-
                    if (!elementKBOAtt.DoIAddMyselfToParentCollection && childKBO.UserDefined)
                    {
                        codePack.Constructor.Append(GetKBOName(kbo, codePack.KBO) + "." + kbp.PropInfo.Name + ".Add(");
                        codePack.Constructor.Append(childKBO.Name + ")" + newLine);
                    }
                }
            }
            else
            {
                // Other elements are written as literals, so a list of doubles gives one
                // "Me.Values.Add(1.5)" line per item.
                IEnumerable enumerable = (IEnumerable)kbp.PropInfo.GetValue(kbo, null);
                foreach (Object child in enumerable)
                {
                    codePack.Constructor.Append(GetKBOName(kbo, codePack.KBO) + "." + kbp.PropInfo.Name + ".Add(");
                    StringBuilder sb = codePack.Constructor;
                    AddObjectValue(child, codePack.KBO, sb);
                    codePack.Constructor.Append(")" + newLine);
                }
            }
        }

        /// <summary>
        /// Inside its own generated class, the object that class represents is referred to as Me;
        /// every other object is referred to by its name.
        /// </summary>
        private String GetKBOName(IKBObject kbo, IKBObject currentClassKBO)
        {
            if (Object.Equals(kbo, currentClassKBO))
                return "Me";
            return kbo.Name;
        }
        /// <summary>
        /// Converts one value into a VB expression appended to sb. The checks run in order, so a
        /// model object is always written as a name reference, and null becomes Nothing before any
        /// GetType call.
        /// </summary>
        private void AddObjectValue(Object o, IKBObject currentClassKBO, System.Text.StringBuilder sb)
        {
            if (o as IKBObject != null)
            {
                IKBObject kbObject = (IKBObject)o;
                sb.Append(GetKBOName(kbObject, currentClassKBO));
                return;
            }

            if (o == null)
            {
                sb.Append("Nothing");
                return;
            }

            if (o.GetType().Equals(typeof(String)))
            {
                AddString100Limit(o.ToString(), ref sb);
                return;
            }

            if (o.GetType().Equals(typeof(Color)))
            {
                // Color.ToString gives the hex form, such as "#FFFF0000", which the generated code
                // parses back with ColorConverter.
                sb.Append("System.Windows.Media.ColorConverter.ConvertFromString(\"").Append(((Color)o).ToString()).Append("\")");
                return;
            }

            if (o.GetType().Equals(typeof(Boolean)))
            {
                // Convert.ToString of a Boolean gives "True" or "False", which are VB keywords.
                sb.Append(Convert.ToString(o));
                return;
            }

            // Enums and Type values are not numeric, so they are handled in this branch; any other
            // non-numeric type writes nothing after the assertion.
            if (!UtilityFunctions.IsNumeric(o))
            {
                if (o.GetType().BaseType != null && o.GetType().BaseType.Equals(typeof(Enum)))
                {
                    //enums are written as:
                    //     Engine.PropertyTypeClass.[EnumType].[EnumMember] ;-)
                    String temp = Strings.Replace(o.GetType().FullName, "+", ".", 1, -1, CompareMethod.Binary);
                    sb.Append(temp).Append(".").Append(Enum.GetName(o.GetType(), o));
                    return;
                }

                // The runtime type of a stored Type object is RuntimeType, so this branch matches
                // Type values and writes them as GetType(Name) using the short name.
                if (o.GetType().Equals(System.Type.GetType("System.RuntimeType")))
                {
                    Type t = (Type)o;
                    sb.Append("GetType(").Append(t.Name).Append(")");
                    return;
                }
                Debug.Assert(false, "unexpected type encountered while writing vb code file" + Environment.NewLine +
                                        "type= " + o.GetType().ToString());
                return;
            }


            //it's numeric ;-)
            if (o.GetType().Equals(typeof(double)))
            {
                double x = Convert.ToDouble(o);
                if (double.IsNaN(x))
                {
                    // NaN has no numeric literal, so it is written as a reference to the Double
                    // field.
                    sb.Append("Double.NAN");
                }
                else
                {
                    sb.Append(ConvertNumberToVBString(o));
                }
                return;
            }

            sb.Append(ConvertNumberToVBString(o));
            return;
        }

        /// <summary>
        /// Every number goes through double, and the first character of the current culture's
        /// decimal separator is replaced by a dot. Under a comma culture, 2.5 is formatted as "2,5"
        /// and becomes "2.5", which VB expects.
        /// </summary>
        private static string ConvertNumberToVBString(Object o)
        {
            //convert the number back to english decimal notation before encoding ;-)
            double d = UtilityFunctions.ConvertToDouble(o);
            String temp = d.ToString();
            char decimalSep = Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator[0];
            temp = temp.Replace(decimalSep, '.');
            return temp;
        }

        /// <summary>
        /// Writes a string as a VB literal expression. Embedded quotes are doubled, each line of
        /// the text becomes its own quoted piece, and the pieces are joined with " +
        /// System.Environment.NewLine() + ". Long lines are split into quoted pieces joined with
        /// "&amp; _" line continuations.
        /// </summary>
        private static void AddString100Limit(String encString, ref System.Text.StringBuilder sb)
        {
            encString = Strings.Replace(encString, "\"", "\"\"");
            // When nothing is left to write, the quoted empty literal is appended, so the
            // expression is never blank.
            if (String.IsNullOrEmpty(encString))
            {
                sb.Append("\"" + encString + "\"");
                return;
            }

            // Splitting on both CR and LF with empty entries removed drops blank lines, so
            // "a\r\n\r\nb" produces two pieces, "a" and "b", joined by one NewLine call.
            String[] brokenUp = encString.Split("\r\n".ToCharArray(), StringSplitOptions.RemoveEmptyEntries);
            for (int i = 0; i < brokenUp.Count(); i++)
            {
                String encString_ = brokenUp[i];
                if (!String.IsNullOrEmpty(encString_))
                {
                    if (encString_.Length > 100)
                    {
                        int index = Convert.ToInt32(encString_.Length / 100) - 1;
                        for (int j = 0; j <= index - 1; j++)
                        {
                            String temp = encString_.Substring(j * 100, 100);
                            sb.Append("\"" + temp + "\" & _" + Environment.NewLine);
                        }
                        int lastlen = encString_.Length - (index * 100);
                        Debug.Assert(lastlen >= 0);
                        if (lastlen > 0)
                            sb.Append("\"" + encString_.Substring(index * 100, lastlen) + "\"");
                        else
                            sb.Append("\"\"");
                    }
                    else
                    {
                        sb.Append("\"" + encString_ + "\"");
                    }
                }

                if (i != brokenUp.Count() - 1)
                    sb.Append(" + System.Environment.NewLine() + ");
            }
        }

        /// <summary>
        /// Each line of str, split the way StringReader.ReadLine splits, is written with the indent
        /// in front and Environment.NewLine after. An empty string writes nothing, and a trailing
        /// line break does not add an extra blank line.
        /// </summary>
        public static void AddIndentedString(String str, String indent, StringBuilder sb)
        {
            StringReader r = new StringReader(str);
            String line = r.ReadLine();

            while (line != null)
            {
                sb.Append(indent + line + Environment.NewLine);
                line = r.ReadLine();
            }
        }

        /// <summary>
        /// Builds a handler Sub bound with Handles instead of AddHandler, for example "Private Sub
        /// Pump_OnChange(args) Handles Pump.OnChange"; without an attribute it returns null.
        /// </summary>
        public static String GetRuleEventSubHeader(RuleEventAttribute ruleEvent, ICodeOwner parentObject)
        {
            if (ruleEvent == null)
                return null;

            StringBuilder sb = new StringBuilder();
            sb.Append(Environment.NewLine);
            sb.Append("\t" + "Private Sub " + parentObject.Name + "_" + ruleEvent.Name + "(");
            sb.Append(ruleEvent.ArgumentString + ") " + "Handles " + parentObject.Name + "." + ruleEvent.Name);
            sb.Append(Environment.NewLine);
            return sb.ToString();
        }

        public static String GetRuleEventSubFooter(RuleEventAttribute ruleEvent)
        {
            if (ruleEvent == null)
                return null;

            StringBuilder sb = new StringBuilder();
            sb.Append(Environment.NewLine);
            sb.Append("\t" + "End Sub");
            sb.Append(Environment.NewLine);
            return sb.ToString();
        }

        /// <summary>
        /// The return type and the function name are read from owner properties named by the
        /// attribute. An empty type falls back to Object, while an empty name throws, since the
        /// function could not be referenced.
        /// </summary>
        public static String GetRuleFunctionHeader(RuleFunctionAttribute ruleFunctionAtt, ICodeOwner parentObject)
        {
            if (ruleFunctionAtt == null)
                return null;

            if (parentObject == null)
                return null;

            String returnType = "";
            PropertyInfo p1;
            p1 = parentObject.GetType().GetProperty(ruleFunctionAtt.GetDataTypeFromPropertyName);
            if (p1 != null)
                returnType = p1.GetValue(parentObject, null).ToString();
            if (String.IsNullOrEmpty(returnType))
                returnType = "Object";


            String functionName = "";
            p1 = parentObject.GetType().GetProperty(ruleFunctionAtt.GetFunctionNameFromProperty);
            if (p1 != null)
                functionName = (String)p1.GetValue(parentObject, null);
            if (String.IsNullOrEmpty(functionName))
                throw new Exception("Name Property of rule function parent not found");

            StringBuilder sb = new StringBuilder();
            sb.Append(Environment.NewLine);
            sb.Append("Public Function " + functionName + "(");
            sb.Append(ruleFunctionAtt.ArgumentString + ") " + "As " + returnType);
            sb.Append(Environment.NewLine);
            // The header opens a Try block that GetRuleFunctionFooter closes.
            sb.Append("\t" + "Try" + Environment.NewLine + Environment.NewLine);


            return sb.ToString();
        }

        /// <summary>
        /// The Catch block passes the owner name and the function name as string literals to
        /// ShowRuleError and then returns Nothing, so a failing rule yields Nothing instead of
        /// raising.
        /// </summary>
        public static String GetRuleFunctionFooter(RuleFunctionAttribute ruleFunction, String ruleOwnerName)
        {
            if (ruleFunction == null)
                return null;

            StringBuilder sb = new StringBuilder();
            sb.Append(Environment.NewLine);

            sb.Append("\t" + "Catch ex As Exception" + Environment.NewLine);
            sb.Append("\t" + "\t" + "ShowRuleError(");
            AddString100Limit(ruleOwnerName, ref sb);
            sb.Append(", ");
            AddString100Limit(ruleFunction.Name, ref sb);
            sb.Append(", ex)" + Environment.NewLine);

            sb.Append("\t" + "\t" + "Return Nothing" + Environment.NewLine);
            sb.Append("\t" + "End Try" + Environment.NewLine);

            sb.Append("End Function");

            sb.Append(Environment.NewLine);
            return sb.ToString();
        }

        /// <summary>
        /// Writes the title as a comment line between two dashed comment lines.
        /// </summary>
        private void AddCommentFlag(String title, System.Text.StringBuilder sb)
        {
            sb.Append("'-------------------------------------------------------------" + newLine);
            sb.Append("'" + title + newLine);
            sb.Append("'-------------------------------------------------------------" + newLine);
        }

        /// <summary>
        /// Generic type names keep only the part before the backtick, so List`1 becomes
        /// System.Collections.Generic.List and DeclareKBObject adds the (Of ...) list itself; other
        /// types use ToString.
        /// </summary>
        public static String GetTypeName(Type type)
        {
            String name = type.FullName;
            int index = name.IndexOf("`");
            if (index != -1)
                return name.Substring(0, index);
            return type.ToString();
        }

        /// <summary>
        /// Writes one RaiseRunEvent call for each action of every output in the project, in output
        /// order and then action order.
        /// </summary>
        private void RaiseActions(ref ConfiguratorProject config, System.Text.StringBuilder sb)
        {
            sb.Append("'----------------------------------------------------------" + newLine);
            sb.Append("' " + "Call all Output Actions" + newLine);
            sb.Append("'----------------------------------------------------------" + newLine);

            foreach (IOutput iop in config.Outputs)
                foreach (OutputAction op in iop.Actions)
                    sb.Append(op.Name + ".RaiseRunEvent()" + newLine);//this raises all the OnRun call backs ;-
        }

        private void SetInitializingToFalse(System.Text.StringBuilder sb)
        {
            sb.Append(newLine);
            sb.Append("Initializing = false" + newLine);
            sb.Append(newLine);
        }

        /// <summary>
        /// Builds the Sub that handles OnUpdateSQLs and sets SQLQuery on every field that is
        /// database ready and uses EasySQL. For example, field Bolt with table Parts, value path
        /// Size and referenced columns Type, none, Grade gives: Bolt.SQLQuery = "SELECT DISTINCT
        /// [Size] FROM [Parts] WHERE [Type]" &amp; SQLMe(RF_Bolt_0) &amp; " AND [Grade]" &amp;
        /// SQLMe(RF_Bolt_2).
        /// </summary>
        private void AddUpdateSQLMethod(ref ConfiguratorProject config, System.Text.StringBuilder sb)
        {
            if (!(m_fileType == IncludeInFileAttribute.FileTypeEnum.kbc || m_fileType == IncludeInFileAttribute.FileTypeEnum.Both))
                return;


            sb.Append("'----------------------------------------------------------" + newLine);
            sb.Append("' " + "SQL" + newLine);
            sb.Append("'----------------------------------------------------------" + newLine);

            sb.Append("Private Sub Me_UpdateReferencedFields() Handles Me.OnUpdateSQLs" + newLine);
            foreach (ConfiguratorPage page in config.Pages)
            {
                foreach (ConfiguratorGroup group in page.Groups)
                {
                    foreach (IGenericInputField gif in group.Fields)
                    {
                        if (!(gif.IsDBReady && gif.EasySQL))
                            continue;

                        //set the SQL..
                        sb.Append("\t" + gif.Name + ".SQLQuery = ");

                        String distinctColumn = "";
                        // DISTINCT on the value column is used only when not all columns are
                        // requested and a value path is set; otherwise every column is selected.
                        if ((!gif.EasySQLShowAllColumns) && (!String.IsNullOrEmpty(gif.DataSourceValuePath)))
                            distinctColumn = "DISTINCT [" + gif.DataSourceValuePath + "]";
                        else
                            distinctColumn = "*";

                        sb.Append("\"SELECT " + distinctColumn + " FROM [").Append(gif.EasySQLTableName).Append("]");


                        // The first referenced field that has a column starts the WHERE clause;
                        // each later one is prefixed with AND.
                        Boolean foundRefColumn = false;
                        ReferencedField rrcMain = null;
                        foreach (ReferencedField rc in gif.EasySQLReferencedFields)
                        {
                            if (!String.IsNullOrEmpty(rc.ColumnName))
                            {
                                foundRefColumn = true;
                                rrcMain = rc;
                                break;
                            }
                        }

                        // When no referenced field has a column, only the closing quote follows
                        // the table name.
                        if (foundRefColumn)
                        {
                            sb.Append(" WHERE ");
                            Int32 count = 0;
                            foreach (ReferencedField rc in gif.EasySQLReferencedFields)
                            {
                                if (!String.IsNullOrEmpty(rc.ColumnName))
                                {
                                   if (!Object.Equals(rc, rrcMain))
                                        sb.Append(" & \" AND ");
                                  
                                    sb.Append("[").Append(rc.ColumnName).Append("]");
                                    sb.Append("\" & SQLMe(").Append("RF_").Append(gif.Name).Append("_").Append(Convert.ToString(count)).Append(")");
                                }
                                // The counter advances for every referenced field, including those
                                // without a column, so the RF_ suffix matches the field's position
                                // in the list.
                                ++count;
                            }
                        }
                        else
                            sb.Append("\"");
                        sb.Append(newLine);
                    }
                }
            }

            sb.Append("End Sub" + newLine + newLine);
        }

        /// <summary>
        /// Returns the difference of the two Order values, so 3 and 5 give -2 and a sorts before b.
        /// </summary>
        public int CompareKBProperties(KBProperty a, KBProperty b)
        {
            return a.Order - b.Order;
        }


        /// <summary>
        /// Turns rule code into a function body. Trimmed code with no lines becomes "Return
        /// Nothing", a single line that does not already start with "Return " gets that prefix
        /// ("Width * 2" becomes "Return Width * 2"), and code with several lines is kept as
        /// written.
        /// </summary>
        public static String FunctionifyString(String functionCode)
        {
            functionCode = functionCode.Trim();
            if (UtilityFunctions.GetLineCountOfString(functionCode) == 0)
                return "Return Nothing";

            if ((UtilityFunctions.GetLineCountOfString(functionCode) == 1) && (!functionCode.StartsWith("Return ", StringComparison.CurrentCultureIgnoreCase)))
                return "Return " + functionCode;

            return functionCode;
        }

        /// <summary>
        /// Adds the "Imports " keyword when it is missing, so " System.IO " becomes "Imports
        /// System.IO". The check ignores case, so "imports X" is kept unchanged.
        /// </summary>
        public static String ImportifyString(String imp)
        {
            imp = imp.Trim();
            if (!imp.StartsWith("Imports ", StringComparison.CurrentCultureIgnoreCase))
                return "Imports " + imp;
            return imp;
        }
    }
}
