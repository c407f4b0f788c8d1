/*
 * Declares the late-bound COM contract through which the host drives the save dialog. Each call
 * goes through IDispatch by its DispId, so the numbers, not the member names or their order, must
 * match the server. Setters take VARIANTs by reference, so the server may write back into the
 * caller's variables. Results come back in three forms: BSTRs become strings, IDispatch returns
 * become runtime-callable wrappers, and struct returns become boxed VARIANT contents such as
 * arrays.
 */
using System;
using System.Runtime.InteropServices;

namespace EvviZa
{
    /// <summary>
    /// ComImport means there is no managed implementation; an instance only exists by casting a COM
    /// object, which makes the runtime query it for the GUID below.
    /// </summary>
    [ComImport]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("E4CC2517-5C55-429E-B792-BB88F848977E")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface RemoteSaveWizard_Dispatch
    {
        /// <summary>
        /// Both arguments are optional and passed by reference. An omitted one reaches the server
        /// as a missing-parameter VARIANT rather than as null.
        /// </summary>
        [DispId(100)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object wait([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);

        /// <summary>
        /// The result is typed object because it arrives as a VARIANT, so callers must cast or
        /// inspect it at runtime before indexing it as an array.
        /// </summary>
        [DispId(102)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getCatTitles();

        [DispId(103)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getArrayOfCodes();

        [DispId(105)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getFieldsList();

        /// <summary>
        /// The ref object is marshalled as a VARIANT, so any value the server writes into it
        /// replaces the caller's variable when the call returns.
        /// </summary>
        [DispId(106)]
        void setCurrentProject([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

        [DispId(109)]
        int hashCode();

        [DispId(113)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getSimpleDir();

        [DispId(114)]
        void setDocumentType([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

        [DispId(115)]
        void setShowProjects([In] bool Parameter0);

        [DispId(116)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getOriginalFileName();

        [DispId(118)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getCompletePath();

        [DispId(120)]
        bool getHasCanceled();

        [DispId(122)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string toString();

        /// <summary>
        /// A managed object passed here crosses as an IDispatch, wrapped by the runtime if it is
        /// not already a COM object.
        /// </summary>
        [DispId(124)]
        bool equals([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// This takes its key by reference as a VARIANT, but returns the answer as a plain string.
        /// </summary>
        [DispId(126)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getMetacategory([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

        [DispId(127)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getCurrentProject();

        [DispId(128)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getWSet();

        [DispId(130)]
        bool testDatabaseStructure();

        [DispId(131)]
        void setPreselectedValues([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

        [DispId(132)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMetacategories();

        [DispId(133)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDistinctDbValues([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [DispId(134)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getArrayOfClassCodes();

        [DispId(136)]
        void setProjects([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

        /// <summary>
        /// The argument must be reachable through IDispatch; a null reference crosses as a null
        /// pointer.
        /// </summary>
        [DispId(138)]
        void initializeFromXmlSnapshot([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [DispId(140)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string lookup([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);

        [DispId(142)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getArrayOfClassCodesDescriptions();

        [DispId(144)]
        void showForm();

        [DispId(145)]
        void notify();

        [DispId(146)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getSimpleFileName();

        [DispId(147)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getFirstChoices();

        /// <summary>
        /// Like the other IDispatch parameters, this hands the server a live object reference
        /// rather than a copy of its data.
        /// </summary>
        [DispId(148)]
        void setDBWPar([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [DispId(150)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClass();

        [DispId(151)]
        bool getShowProjects();

        /// <summary>
        /// Both this and createDir accept a single path string; the shown code does not distinguish
        /// them, so check the server before swapping one for the other.
        /// </summary>
        [DispId(152)]
        void createDirectories([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);

        [DispId(153)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getState();

        [DispId(154)]
        void notifyAll();

        /// <summary>
        /// Takes two strings and returns a dispatch object whose members are only reachable by late
        /// binding.
        /// </summary>
        [DispId(155)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getSubCategoryInfo([In, MarshalAs(UnmanagedType.BStr)] string Parameter0, [In, MarshalAs(UnmanagedType.BStr)] string Parameter1);

        [DispId(159)]
        void setProjectsFilter([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

        [DispId(160)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getPreselectedValues();

        [DispId(162)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getOriginalPath();

        [DispId(164)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getArrayOfCodeDescriptions();

        [DispId(166)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getCodeInLeaf();

        [DispId(167)]
        void setDataSourceForCategories([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

        /// <summary>
        /// Unlike getState, which returns a string, this returns a dispatch object, so its contents
        /// must be read through late binding.
        /// </summary>
        [DispId(168)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getSaveWizardState();

        [DispId(170)]
        void createDir([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
    }
}
