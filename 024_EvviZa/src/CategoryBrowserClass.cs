/*
 * Declares the managed face of a COM class. `new CategoryBrowserClass()` makes the runtime create
 * the COM object named by its GuidAttribute. Every extern method here has no managed body; the
 * runtime forwards each call to that object through the IDispatch-based CategoryBrowser_Dispatch
 * interface, matched by DispId. Values cross as VARIANTs (object marked Struct), BSTR strings,
 * IDispatch references, bool or int. All state (modal flag, data source, document type, the user's
 * choices) lives inside the one COM instance, so getters report what it holds at the moment of
 * each call.
 */
namespace EvviZa {
    
    
    /// <summary>
    /// The CoClass CategoryBrowserClass.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("1DD89149-9609-4EEA-8623-CDF0650FE275")]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    public class CategoryBrowserClass : EvviZa.CategoryBrowser_Dispatch, EvviZa.CategoryBrowser {
        
        // Methods
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)]
        [global::System.Runtime.InteropServices.DispIdAttribute(101)]
        public virtual extern object wait([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Takes no arguments and returns nothing, so any outcome has to be read afterwards through
        /// getters such as getExitAs, getIDs, getSelectedDir and getSelectedFileName on the same
        /// instance.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(100)]
        public virtual extern void show();
        
        /// <summary>
        /// Returns an IDispatch reference with no managed type behind it, so its members are
        /// reached late-bound, for example through dynamic or reflection. A null pointer from the
        /// component arrives as null.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        [global::System.Runtime.InteropServices.DispIdAttribute(103)]
        public virtual extern object getFieldsList();
        
        /// <summary>
        /// Computed by the component; it is a separate dispatch call, not an override of
        /// GetHashCode, so hash-based collections still use the managed wrapper's own hash.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(104)]
        public virtual extern int hashCode();
        
        /// <summary>
        /// The shown code keeps no managed copy of this flag, so the only record of it is inside
        /// the component, read back through getIsBrowsingValues (DispId 117).
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(105)]
        public virtual extern void setIsBrowsingValues([global::System.Runtime.InteropServices.InAttribute()] bool Parameter0);
        
        /// <summary>
        /// The argument is a VARIANT passed by ref with both In and Out, so the component may write
        /// a value back into the caller's variable. Callers must pass a variable and should not
        /// assume it is unchanged after the call.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(107)]
        public virtual extern void setDocumentType([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// The BSTR result becomes a managed string. Being lower-case and not an override, it is
        /// never reached by object.ToString on the wrapper.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        [global::System.Runtime.InteropServices.DispIdAttribute(109)]
        public virtual extern string toString();
        
        /// <summary>
        /// The argument goes across as an IDispatch pointer and the comparison happens inside the
        /// component, unrelated to object.Equals on the wrapper.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(110)]
        public virtual extern bool equals([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Both strings go in as BSTRs and are not written back. The result is an untyped IDispatch
        /// object that callers inspect late-bound.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        [global::System.Runtime.InteropServices.DispIdAttribute(111)]
        public virtual extern object getChoicesXmlForCategories([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Parameter0, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Parameter1);
        
        /// <summary>
        /// Reads the component's flag at call time; nothing is cached on the managed side.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(112)]
        public virtual extern bool getNonModal();
        
        /// <summary>
        /// Takes and returns IDispatch references, so the input must be an object the component can
        /// call through IDispatch. A wrong kind of object is caught only at run time.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        [global::System.Runtime.InteropServices.DispIdAttribute(113)]
        public virtual extern object getDistinctDbValues([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Only changes state in the component; whether a later show or showForm call blocks the
        /// caller is decided there, not by anything in the managed code.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(115)]
        public virtual extern void setNonModal([global::System.Runtime.InteropServices.InAttribute()] bool Parameter0);
        
        /// <summary>
        /// Read counterpart of setIsBrowsingValues, returned as a bool through the same dispatch
        /// path.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(117)]
        public virtual extern bool getIsBrowsingValues();
        
        /// <summary>
        /// Same empty signature as show but a different DispId (118 against 100), so the two reach
        /// different members of the component. Results again come back only through the getters.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(118)]
        public virtual extern void showForm();
        
        /// <summary>
        /// Forwarded with no arguments and no result; like wait and notifyAll, it travels the same
        /// dispatch route as the browser operations and has no managed behaviour of its own.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(119)]
        public virtual extern void notify();
        
        /// <summary>
        /// Each call is a fresh round trip to the component returning an IDispatch object. Callers
        /// that need the result repeatedly can hold the returned reference instead of calling
        /// again.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        [global::System.Runtime.InteropServices.DispIdAttribute(120)]
        public virtual extern object getFirstChoices();
        
        /// <summary>
        /// Returns an IDispatch object from the component, unrelated to GetType on the managed
        /// wrapper, which reports CategoryBrowserClass.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        [global::System.Runtime.InteropServices.DispIdAttribute(121)]
        public virtual extern object getClass();
        
        /// <summary>
        /// Takes nothing and returns nothing; DispId 122 alone selects which member of the
        /// component runs.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(122)]
        public virtual extern void notifyAll();
        
        /// <summary>
        /// Marshaled exactly like getFirstChoices, an untyped IDispatch result. Only the DispId
        /// (123 against 120) tells the two calls apart here.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        [global::System.Runtime.InteropServices.DispIdAttribute(123)]
        public virtual extern object getFirstDbChoices();
        
        /// <summary>
        /// Same signature as getChoicesXmlForCategories, two BSTR inputs and an IDispatch result,
        /// but a different DispId. Swapping the two calls still compiles and silently reaches the
        /// other member.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        [global::System.Runtime.InteropServices.DispIdAttribute(124)]
        public virtual extern object getSubCategoryInfo([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Parameter0, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Parameter1);
        
        /// <summary>
        /// Both argument and result are opaque IDispatch objects to the compiler, so a mismatched
        /// argument is found only when the component rejects it at run time.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        [global::System.Runtime.InteropServices.DispIdAttribute(125)]
        public virtual extern object getRecordsetForDBSelections([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Like setDocumentType, the VARIANT is passed by ref with In and Out, so whatever the
        /// component leaves in it is copied back into the caller's variable. A COM object passed
        /// here travels inside that VARIANT as an interface pointer.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(128)]
        public virtual extern void setDataSourceForCategories([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Returns a raw int. No named constants for its values exist here, so callers compare
        /// plain numbers against what the component uses.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(129)]
        public virtual extern int getExitAs();
        
        /// <summary>
        /// The IDs arrive as one BSTR string rather than a collection, so callers split or parse it
        /// themselves. A null BSTR arrives as null, not as an empty string.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        [global::System.Runtime.InteropServices.DispIdAttribute(132)]
        public virtual extern string getIDs();
        
        /// <summary>
        /// The BSTR result can come back null, so guard it before any path operation.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        [global::System.Runtime.InteropServices.DispIdAttribute(133)]
        public virtual extern string getSelectedDir();
        
        /// <summary>
        /// Read separately from getSelectedDir; joining the two into a full path, for example with
        /// Path.Combine, is left to the caller, and either part may be null.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        [global::System.Runtime.InteropServices.DispIdAttribute(136)]
        public virtual extern string getSelectedFileName();
    }
}
