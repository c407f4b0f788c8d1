/*
 * Declares a managed proxy for a COM class identified by its GUID, so .NET code can construct it
 * with new and have every call forwarded to the native component. Each member is an extern method
 * with no managed body, and its DispId identifies it when the call is dispatched. Arguments cross
 * the boundary in three forms: BSTR strings passed in only, IDispatch object references, and
 * VARIANTs passed by reference that the component may overwrite before returning. The class
 * declares no fields, so any state that lasts between calls belongs to the COM object.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace EvviZa
{
    /// <summary>
    /// FCanCreate lets callers instantiate this type directly, which activates the COM class
    /// registered under the GUID; if that class is not registered, construction throws a
    /// COMException. ClassInterfaceType.None means no class interface is generated, so members are
    /// reached through CodeObject or CodeObject_Dispatch. The runtime wrapper holds a COM reference
    /// until Marshal.ReleaseComObject is called or the wrapper is finalized.
    /// </summary>
    [ComImport]
    [Guid("78DB1B19-277C-4102-9CB0-BD0F1276606B")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    public class CodeObjectClass : CodeObject_Dispatch, CodeObject
    {
        /// <summary>
        /// Both parameters are optional VARIANTs passed by reference. An omitted argument reaches
        /// the component as a missing VARIANT, and anything the component writes into either one is
        /// copied back into the caller's variable. The result is a VARIANT converted to object, so
        /// its runtime type depends on what the component returns. This is a dispatched member and
        /// has no link to Monitor.Wait.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(100)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object wait([In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter1);
        /// <summary>
        /// The result is an IDispatch reference surfaced as a late-bound object, so its members are
        /// reached through dynamic or reflection unless it is cast to a known interface. Because
        /// the argument is declared ref, the caller's variable may hold a different value after the
        /// call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(101)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getBOMInfoFromDrawing([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// Only the first VARIANT is required. The other three are optional, and the result comes
        /// back as a VARIANT rather than an IDispatch object, unlike getPreviewGif and
        /// getPreviewJpg.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(102)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getPreviewBitmap([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter1, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter2, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter3);
        /// <summary>
        /// Takes three required VARIANTs, one fewer than setCustomProperty. It returns nothing, so
        /// the caller sees no result beyond any values written back into the by-ref arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(103)]
        public virtual extern void setCustomPropertyInDocument([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter2);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(105)]
        public virtual extern void showShellExtensionManager();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(106)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getConfigurations([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(107)]
        public virtual extern void resetBomInfo([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// The string is copied into a BSTR for the duration of the call. A null string reaches the
        /// component as a null BSTR, not as an empty one.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(108)]
        public virtual extern void setQueryInLogView([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
        /// <summary>
        /// Because the name is lower case, this is a separate dispatched member and does not
        /// override Object.GetHashCode. Dictionaries and hash sets holding this object will never
        /// call it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(109)]
        public virtual extern int hashCode();
        /// <summary>
        /// Takes the same BSTR key type as setObjectInMemory and getObjectFromMemory.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(110)]
        public virtual extern void removeObjectFromMemory([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
        /// <summary>
        /// Both key and value are BSTRs, and getValueFromMemory returns a BSTR, so values kept this
        /// way are strings. COM objects go through setObjectInMemory instead, which takes an
        /// IDispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(111)]
        public virtual extern void setValueInMemory([MarshalAs(UnmanagedType.BStr), In] string Parameter0, [MarshalAs(UnmanagedType.BStr), In] string Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(112)]
        public virtual extern void manageVisualCues();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(113)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getProjectsObject();
        /// <summary>
        /// The runtime sets the VARIANT type from the managed value that is passed. For example, a
        /// boxed int arrives as VT_I4, a double as VT_R8 and a string as VT_BSTR. Passing 5 versus
        /// 5.0 therefore reaches the component with different types.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(114)]
        public virtual extern void LogVariantType([MarshalAs(UnmanagedType.BStr), In] string Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Returns an IDispatch object that has the same shape as the argument setDBWPar accepts.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(115)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDBWPar();
        /// <summary>
        /// Takes four required VARIANTs, one more than setCustomPropertyInDocument. Its reading
        /// counterpart getCustomProperty takes three.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(116)]
        public virtual extern void setCustomProperty([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        /// <summary>
        /// If the component returns a SAFEARRAY inside the VARIANT, the runtime delivers it as a
        /// managed array. For example, an array of VARIANTs arrives as object[], and each element
        /// is converted the same way.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(117)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getTranslatedDispatchArray([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// With no MarshalAs on the return value, the bool is carried as a COM VARIANT_BOOL, in
        /// which nonzero becomes true.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(119)]
        public virtual extern bool isAccess();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(120)]
        public virtual extern void runProjectDocuments();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(121)]
        public virtual extern void getXmlForVisualCues();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(122)]
        public virtual extern bool SW2004installedOnThisWs();
        /// <summary>
        /// The result is an untyped VARIANT. When the component returns an array, callers receive a
        /// managed array and must check its element type before casting.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(124)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getAllExternalReferences([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// All four VARIANTs are required here, whereas getPreviewBitmap needs only one. The result
        /// is an IDispatch reference rather than a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(125)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPreviewGif([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        /// <summary>
        /// Takes two VARIANTs where getCustomProperty takes three. Both return a VARIANT whose
        /// runtime type is set by the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(126)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getCustomPropertyInDocument([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// The lower-case name means this does not override Object.ToString. String formatting and
        /// debugger displays of this object will not call it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(127)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string toString();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(128)]
        public virtual extern void showHotKeysManager();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(129)]
        public virtual extern void showComparisonAsWebPage([MarshalAs(UnmanagedType.BStr), In] string Parameter0, [MarshalAs(UnmanagedType.BStr), In] string Parameter1);
        /// <summary>
        /// Takes an IDispatch, so the argument must be a COM object or a COM-visible managed
        /// object. It does not override Object.Equals, so == and Equals on the wrapper ignore it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(130)]
        public virtual extern bool equals([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(131)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getExtensions();
        /// <summary>
        /// Four VARIANTs are required and three are optional, and all seven are passed by
        /// reference. Any of them, including omitted ones, may be written back by the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(132)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object registerBomInDrawing([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter3, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter4, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter5, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter6);
        /// <summary>
        /// A managed object passed here is exposed to the component through a COM-callable wrapper,
        /// so it must be visible to COM for the component to call its members.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(133)]
        public virtual extern void calculateTSQLBOM([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(135)]
        public virtual extern void setObjectInMemory([MarshalAs(UnmanagedType.BStr), In] string Parameter0, [MarshalAs(UnmanagedType.IDispatch), In] object Parameter1);
        /// <summary>
        /// This returns an int and, differing in case from Object.GetType, neither hides nor
        /// replaces it. Reflection on this object still uses GetType.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(136)]
        public virtual extern int getType([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(138)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object extract48x48preview([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
        /// <summary>
        /// All three BSTR inputs are passed in only. A null BSTR returned by the component arrives
        /// as a null string, so callers should check for null as well as for an empty string.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(139)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getMasterDrawingLocationForFile([MarshalAs(UnmanagedType.BStr), In] string Parameter0, [MarshalAs(UnmanagedType.BStr), In] string Parameter1, [MarshalAs(UnmanagedType.BStr), In] string Parameter2);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(140)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getCustomProperty([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter2);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(141)]
        public virtual extern void printVersions([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        /// <summary>
        /// The result is a 32-bit signed int, so any value the component produces must fit that
        /// range.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(142)]
        public virtual extern int getNumericFromHexString([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(143)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getDSNConnectionString([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
        /// <summary>
        /// Every parameter is optional, so this can be called with no arguments at all. By
        /// contrast, getDSNConnectionString always takes exactly one string and returns a string.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(145)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getConnectionString([In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter1, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter2);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(146)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getSchemaDir();
        /// <summary>
        /// Only the first VARIANT is required. The result is a VARIANT, so the caller must inspect
        /// its runtime type before using it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(147)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object msgbox([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter1, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter2);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(148)]
        public virtual extern void buildTreeForChildrenOf([MarshalAs(UnmanagedType.BStr), In] string Parameter0);

        /// <summary>
        /// This dispatched member is unrelated to Monitor.Pulse, and likewise notifyAll is
        /// unrelated to Monitor.PulseAll.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(149)]
        public virtual extern void notify();
        /// <summary>
        /// Returns a VARIANT_BOOL converted to bool. All three arguments are by-ref VARIANTs that
        /// may be rewritten.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(150)]
        public virtual extern bool ReplaceReference([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter2);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(151)]
        public virtual extern void showCategoriesPrintView([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(152)]
        public virtual extern void setDBWPar([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(154)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getCategoriesXmlFor([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(155)]
        public virtual extern bool isOracle();
        /// <summary>
        /// Returns an IDispatch object and has no relation to Object.GetType.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(156)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClass();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(157)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getValueFromMemory([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(158)]
        public virtual extern void notifyAll();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(159)]
        public virtual extern void selectEmbeddedBom();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(160)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getObjectFromMemory([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
        /// <summary>
        /// Despite the get prefix, the result is only a bool, carried as a VARIANT_BOOL.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(161)]
        public virtual extern bool getCurrentProjectDocumentOnly([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(162)]
        public virtual extern void removeValueFromMemory([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(163)]
        public virtual extern void eliminateSpuriousRecordsFromProjectUser();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(164)]
        public virtual extern void editLinkedTables();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(166)]
        public virtual extern void flashWindow();
        /// <summary>
        /// Takes a BSTR, while setForeGroundWindow takes a by-ref VARIANT. The two calls cannot
        /// share an argument without conversion.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(167)]
        public virtual extern void bringToFront([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(168)]
        public virtual extern void setForeGroundWindow([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(170)]
        public virtual extern void viewRecord([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(171)]
        public virtual extern void editRecord([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(172)]
        public virtual extern void dumpWorkflowXml();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(173)]
        public virtual extern void freeResources();
        /// <summary>
        /// The three VARIANT arguments are by reference and the result is a BSTR. A null result
        /// comes back as a null string, so callers should test for null, not only for an empty
        /// string.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(174)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string openFile([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter2);
        /// <summary>
        /// Has the same signature as openFile: three by-ref VARIANTs in and a BSTR out.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(175)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string saveFile([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter2);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(176)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getBitmapFile([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(177)]
        public virtual extern void editBOMFields();
        /// <summary>
        /// The int is passed by value as a 32-bit integer, so nothing is written back to the
        /// caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(178)]
        public virtual extern void logParentWindows([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(179)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getMainWindowHeader([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(181)]
        public virtual extern void editAdvFilterCsv();
        /// <summary>
        /// Shares its signature with saveAsEDrawing1. The two are told apart only by DispId, 182
        /// versus 183.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(182)]
        public virtual extern void saveAsEDrawing([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(183)]
        public virtual extern void saveAsEDrawing1([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Has the same shape as getPreviewGif, with four required VARIANTs and an IDispatch
        /// result. It differs from getPreviewBitmap, which returns a VARIANT and takes three
        /// optional arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(184)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPreviewJpg([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
    }
}
