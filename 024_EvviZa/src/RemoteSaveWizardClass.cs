/*
 * Declares managed views of two COM objects: a dispatch-only interface for a radio-choice dialog
 * and a creatable class for a save wizard. Every member is extern and implemented by the runtime,
 * so each call leaves .NET and is carried out by the COM object. Arguments and results are
 * converted to VARIANT, BSTR or IDispatch as each MarshalAs attribute says. Many setters take
 * VARIANTs by reference, so callers pass variables, and the component may write new values back
 * into them. The radio interface cannot be instantiated; it is applied to a COM object obtained
 * elsewhere, while the wizard class is created with new.
 */
namespace EvviZa {
    using System.Runtime.InteropServices;
    using System;
    using System.Runtime.CompilerServices;
    
    
#if DUPLICATE_COPIES // RadioInput_Dispatch is built from RadioComboAndRadioInput.cs, beside its RadioInput and RadioInputClass
    /// <summary>
    /// The Guid is the IID the runtime requests when a COM object is cast to this interface.
    /// InterfaceIsIDispatch routes every call through IDispatch::Invoke by DispId, so declaration
    /// order and C# names do not matter, but each DispId must match the component's.
    /// </summary>
    [Guid("492A2651-DE3B-4F1E-856F-D582F7C0AD93")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface RadioInput_Dispatch {
        
        /// <summary>
        /// Both VARIANT arguments are Optional, so a caller may pass Type.Missing to leave either
        /// out. The returned VARIANT arrives as a boxed object, and VT_EMPTY arrives as null.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(101)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        object wait([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// In and Out on a ref VARIANT mean the value is sent in and the component may write a new
        /// value back into the caller's variable, so pass a variable, not a temporary you later
        /// rely on.
        /// </summary>
        [DispId(102)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setFrameLabel([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Nothing comes back from this call itself; on this interface the user's result can only
        /// be read afterwards through getters such as getActiveRadio, getText or hasCanceled.
        /// </summary>
        [DispId(104)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void displayForm();
        
        /// <summary>
        /// Returns a plain int, so no unboxing is needed; it is a separate dispatch call from .NET
        /// GetHashCode on the wrapper, which does not reach the component.
        /// </summary>
        [DispId(106)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int hashCode();
        
        /// <summary>
        /// The result is an untyped VARIANT, so test its runtime type before casting rather than
        /// assuming a particular kind of value.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(107)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        object getActiveRadio();
        
        /// <summary>
        /// C# lets callers omit the ref keyword on methods of COM-imported types, but the argument
        /// is still passed by reference underneath.
        /// </summary>
        [DispId(108)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setTitle([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Same by-reference VARIANT rule as setTitle; any value written back by the component
        /// replaces the caller's variable.
        /// </summary>
        [DispId(109)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setActiveRadio([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// The BSTR result becomes a .NET string, and a null BSTR becomes null, so check before
        /// using it.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(112)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        string toString();
        
        /// <summary>
        /// The int is passed by value as a plain integer, and only the second argument is a
        /// by-reference VARIANT that may be written back.
        /// </summary>
        [DispId(113)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setRadioLabel([In] int Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// The argument must be an object exposing IDispatch, and the comparison is performed by
        /// the component, not by .NET Equals.
        /// </summary>
        [DispId(114)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool equals([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// A VARIANT result: a direct cast such as (string)getText() throws InvalidCastException
        /// when the VARIANT holds another type.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(115)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        object getText();
        
        /// <summary>
        /// Unboxing with (bool)getTextVisible() throws NullReferenceException when the VARIANT was
        /// empty and arrived as null, so test for null first.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(116)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        object getTextVisible();
        
        /// <summary>
        /// Takes no arguments and returns nothing, so the call has no result to check.
        /// </summary>
        [DispId(118)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notify();
        
        /// <summary>
        /// By-reference VARIANT setter; the caller's variable may hold a different value after the
        /// call.
        /// </summary>
        [DispId(121)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setTextVisible([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Passed by value as IDispatch, so the argument must be a dispatch-capable COM object
        /// rather than a plain string or number.
        /// </summary>
        [DispId(122)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setDBWPar([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns an IDispatch wrapper or null; it is unrelated to .NET GetType on the wrapper.
        /// </summary>
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(123)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        object getClass();
        
        /// <summary>
        /// setText and setTextValue have distinct DispIds, 124 and 125, so they are separate entry
        /// points and cannot be swapped for one another.
        /// </summary>
        [DispId(124)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setText([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        [DispId(125)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setTextValue([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Like notify, it takes and returns nothing, but it is a separate DispId.
        /// </summary>
        [DispId(126)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notifyAll();
        
        /// <summary>
        /// The component's boolean result arrives directly as a .NET bool, so it needs no unboxing.
        /// </summary>
        [DispId(127)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool hasCanceled();
    }
#endif
    
    /// <summary>
    /// The Guid is the CLSID; with ComImport and FCanCreate, new RemoteSaveWizardClass() creates
    /// the object through COM activation, which throws COMException if the class is not registered.
    /// ClassInterfaceType.None exposes no generated class interface, so clients reach members
    /// through the listed interfaces.
    /// </summary>
    [Guid("F61DB472-5B9A-4EB9-B6DE-9C4BA3F423D5")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class RemoteSaveWizardClass : RemoteSaveWizard_Dispatch, RemoteSaveWizard {
        
        /// <summary>
        /// DispIds belong to each interface: wait is 100 here but 101 in RadioInput_Dispatch, and
        /// hashCode is 109 against 106, so ids must never be copied between the two types.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(100)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object wait([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// A SAFEARRAY inside the returned VARIANT arrives as a .NET array, so check for Array
        /// before indexing; an empty VARIANT arrives as null.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(102)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getCatTitles();
        
        /// <summary>
        /// The result is an untyped VARIANT like getCatTitles, so the same Array and null checks
        /// apply before indexing.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(103)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getArrayOfCodes();
        
        /// <summary>
        /// Returns a dispatch wrapper or null; its members can only be reached late-bound, for
        /// example through dynamic.
        /// </summary>
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(105)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getFieldsList();
        
        /// <summary>
        /// Takes a by-reference VARIANT, while getCurrentProject returns one by value, so a value
        /// read back need not be the same object that was passed in.
        /// </summary>
        [DispId(106)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setCurrentProject([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        [DispId(109)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int hashCode();
        
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(113)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern string getSimpleDir();
        
        [DispId(114)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setDocumentType([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Passed by value, unlike the VARIANT setters, so nothing flows back; getShowProjects
        /// reads the flag through its own DispId, 151.
        /// </summary>
        [DispId(115)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setShowProjects([In] bool Parameter0);
        
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(116)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern string getOriginalFileName();
        
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(118)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern string getCompletePath();
        
        /// <summary>
        /// On the wizard this getter is named getHasCanceled, while the radio interface uses
        /// hasCanceled; both return a bool.
        /// </summary>
        [DispId(120)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getHasCanceled();
        
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(122)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern string toString();
        
        [DispId(124)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool equals([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes a by-reference VARIANT but returns a BSTR, so the argument may also change as a
        /// side effect.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(126)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern string getMetacategory([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(127)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getCurrentProject();
        
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(128)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern string getWSet();
        
        /// <summary>
        /// Returns a plain bool from the component, so the result needs no unboxing before use.
        /// </summary>
        [DispId(130)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool testDatabaseStructure();
        
        /// <summary>
        /// Values are set as a by-reference VARIANT but read back through getPreselectedValues as
        /// an IDispatch object, so the two directions use different types.
        /// </summary>
        [DispId(131)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setPreselectedValues([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(132)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getMetacategories();
        
        /// <summary>
        /// Both the argument and the result are dispatch objects; a .NET collection cannot be
        /// passed without COM exposure.
        /// </summary>
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(133)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getDistinctDbValues([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(134)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getArrayOfClassCodes();
        
        [DispId(136)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setProjects([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// The argument must be a COM object exposing IDispatch, not a string holding XML text.
        /// </summary>
        [DispId(138)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void initializeFromXmlSnapshot([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// A null .NET string is sent as a null BSTR, and a null BSTR in the result comes back as
        /// null.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(140)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern string lookup([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(142)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getArrayOfClassCodesDescriptions();
        
        /// <summary>
        /// The wizard's form is shown through showForm, DispId 144; the radio interface uses the
        /// differently named displayForm.
        /// </summary>
        [DispId(144)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void showForm();
        
        [DispId(145)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void notify();
        
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(146)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern string getSimpleFileName();
        
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(147)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getFirstChoices();
        
        [DispId(148)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setDBWPar([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(150)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getClass();
        
        [DispId(151)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getShowProjects();
        
        [DispId(152)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void createDirectories([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(153)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern string getState();
        
        [DispId(154)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void notifyAll();
        
        /// <summary>
        /// Both strings are passed by value as BSTRs, so the component cannot change the caller's
        /// strings; the result is a dispatch object or null.
        /// </summary>
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(155)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getSubCategoryInfo([In, MarshalAs(UnmanagedType.BStr)] string Parameter0, [In, MarshalAs(UnmanagedType.BStr)] string Parameter1);
        
        /// <summary>
        /// By-reference VARIANT setter; the caller's variable may be rewritten by the component.
        /// </summary>
        [DispId(159)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setProjectsFilter([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(160)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getPreselectedValues();
        
        /// <summary>
        /// getOriginalPath, getCompletePath and getSimpleDir are separate DispIds that each return
        /// their own BSTR.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(162)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern string getOriginalPath();
        
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(164)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getArrayOfCodeDescriptions();
        
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(166)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern string getCodeInLeaf();
        
        /// <summary>
        /// Takes a by-reference VARIANT, so whatever is passed may be rewritten by the component
        /// during the call.
        /// </summary>
        [DispId(167)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setDataSourceForCategories([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// getState returns a BSTR while this member returns a dispatch object, so the two are not
        /// interchangeable.
        /// </summary>
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(168)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getSaveWizardState();
        
        /// <summary>
        /// Takes one BSTR by value and returns nothing; createDirectories has the same shape under
        /// DispId 152, but it is a separate entry point.
        /// </summary>
        [DispId(170)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void createDir([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
    }
}
