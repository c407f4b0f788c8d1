/*
 * Declares a managed proxy for a creatable COM component. Constructing SaveWizardClass makes the
 * runtime create the COM object from its class ID, and every call is forwarded to that object
 * under the listed dispatch ID. Values cross the boundary as VARIANTs (object), BSTRs (string) or
 * IDispatch pointers. The set methods take their argument by reference, so the component may
 * overwrite the caller's variable. All state lives inside the component, so setters, showForm and
 * getters act on one shared object rather than on fields here.
 */
namespace EvviZa {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// TypeLibType(2) is TypeLibTypeFlags.FCanCreate, marking the coclass as creatable. With
    /// ComImport and the Guid, this lets new SaveWizardClass() call CoCreateInstance; that throws a
    /// COMException when the class is not registered on the machine.
    /// </summary>
    [TypeLibType(2)]
    [Guid("4C9F2CD1-4A4F-4635-993A-72B57F72B7BF")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class SaveWizardClass : SaveWizard_Dispatch, SaveWizard {
        
        /// <summary>
        /// Both arguments are optional in/out VARIANTs, so C# callers may leave them out and the
        /// runtime passes missing values; any value the component writes back replaces the caller's
        /// variable.
        /// </summary>
        [DispId(100)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.Struct)]
        public virtual extern object wait([In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// The result arrives as a boxed VARIANT, so the caller must cast it to whatever array or
        /// value the component returns; this declaration fixes no element type.
        /// </summary>
        [DispId(102)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getCatTitles();
        
        [DispId(103)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getArrayOfCodes();
        
        /// <summary>
        /// An IDispatch return comes back as a runtime-callable wrapper, reachable late-bound (for
        /// example through dynamic) rather than through a typed interface.
        /// </summary>
        [DispId(105)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getFieldsList();
        
        /// <summary>
        /// Passed by reference: after the call, the variable the caller supplied may hold a value
        /// the component wrote, so pass a local copy if the original must stay unchanged.
        /// </summary>
        [DispId(106)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setCurrentProject([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// The native integer is returned directly, with no VARIANT conversion.
        /// </summary>
        [DispId(109)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int hashCode();
        
        [DispId(113)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getSimpleDir();
        
        [DispId(114)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setDocumentType([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Unlike the ref setters, this takes its flag by value, so nothing is written back to the
        /// caller.
        /// </summary>
        [DispId(115)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setShowProjects([In()] bool Parameter0);
        
        [DispId(116)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getOriginalFileName();
        
        [DispId(118)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getCompletePath();
        
        /// <summary>
        /// A bool return without MarshalAs is marshaled as a VARIANT_BOOL by default in COM
        /// interop, so any nonzero value becomes true.
        /// </summary>
        [DispId(120)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getHasCanceled();
        
        [DispId(122)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.BStr)]
        public virtual extern string toString();
        
        [DispId(124)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool equals([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The key goes in as an in/out VARIANT and the answer comes back as a BSTR; a null BSTR
        /// arrives as a null string, so callers should check before use.
        /// </summary>
        [DispId(126)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getMetacategory([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        [DispId(127)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getCurrentProject();
        
        [DispId(128)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getWSet();
        
        [DispId(130)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool testDatabaseStructure();
        
        /// <summary>
        /// The preset values go in as a VARIANT by reference, and getPreselectedValues later
        /// returns them as an IDispatch object, not in the same VARIANT form.
        /// </summary>
        [DispId(131)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setPreselectedValues([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        [DispId(132)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMetacategories();
        
        /// <summary>
        /// The argument is marshaled as IDispatch, so it must be a COM object or a COM-visible
        /// managed object.
        /// </summary>
        [DispId(133)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDistinctDbValues([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(134)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getArrayOfClassCodes();
        
        /// <summary>
        /// The projects are handed over as an in/out VARIANT, and the component may replace the
        /// caller's variable with its own value.
        /// </summary>
        [DispId(136)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setProjects([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Takes an IDispatch object, unlike the VARIANT-based setters, so the snapshot must be
        /// passed as a COM object.
        /// </summary>
        [DispId(138)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void initializeFromXmlSnapshot([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(140)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.BStr)]
        public virtual extern string lookup([In()] [MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        /// Codes and their descriptions come from separate calls; any pairing by index is kept by
        /// the component, not by this class.
        /// </summary>
        [DispId(142)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getArrayOfClassCodesDescriptions();
        
        /// <summary>
        /// Returns nothing. Any outcome, such as a cancel or the chosen path and name, has to be
        /// read afterwards through the getters on the same instance.
        /// </summary>
        [DispId(144)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void showForm();
        
        [DispId(145)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void notify();
        
        [DispId(146)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getSimpleFileName();
        
        [DispId(147)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getFirstChoices();
        
        /// <summary>
        /// Sends an IDispatch parameter object to the component and receives no result back.
        /// </summary>
        [DispId(148)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setDBWPar([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(150)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClass();
        
        [DispId(151)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getShowProjects();
        
        /// <summary>
        /// Both directory methods pass the path as a BSTR and return nothing, so any failure inside
        /// the component surfaces only as an exception from the interop call.
        /// </summary>
        [DispId(152)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void createDirectories([In()] [MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        [DispId(153)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getState();
        
        [DispId(154)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void notifyAll();
        
        [DispId(155)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getSubCategoryInfo([In()] [MarshalAs(UnmanagedType.BStr)] string Parameter0, [In()] [MarshalAs(UnmanagedType.BStr)] string Parameter1);
        
        /// <summary>
        /// The filter is an in/out VARIANT like the other setters, so the caller's variable may be
        /// changed by the call.
        /// </summary>
        [DispId(159)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setProjectsFilter([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        [DispId(160)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPreselectedValues();
        
        [DispId(162)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getOriginalPath();
        
        [DispId(164)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getArrayOfCodeDescriptions();
        
        /// <summary>
        /// The result is a BSTR read from the component's current state; a null BSTR becomes a null
        /// string.
        /// </summary>
        [DispId(166)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getCodeInLeaf();
        
        /// <summary>
        /// The category source goes in as an in/out VARIANT, and the component may write back into
        /// the caller's variable.
        /// </summary>
        [DispId(167)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setDataSourceForCategories([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// This returns the state as an IDispatch object, while getState returns a BSTR; the two
        /// are separate calls with separate dispatch IDs.
        /// </summary>
        [DispId(168)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return : MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getSaveWizardState();
        
        /// <summary>
        /// Like createDirectories, this takes the path as a BSTR and returns nothing, so the caller
        /// cannot tell from a return value whether a directory was made.
        /// </summary>
        [DispId(170)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void createDir([In()] [MarshalAs(UnmanagedType.BStr)] string Parameter0);
    }
}
