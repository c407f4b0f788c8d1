#pragma warning disable 1591

namespace EvviZa
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// RadioComboClass
    /// </summary>
    [ComImport()]
    [CoClass(typeof(RadioComboClass))]
    [Guid("78C69FFA-AC3F-4855-ABAB-BEED8BAF6237")]
    public interface RadioCombo : RadioCombo_Dispatch
    {
    }
    
    /// <summary>
    /// RadioInputClass
    /// </summary>
    [ComImport()]
    [CoClass(typeof(RadioInputClass))]
    [Guid("B570891E-80D9-44EB-A017-442EED48CEEB")]
    public interface RadioInput : RadioInput_Dispatch
    {
    }
    
    /// <summary>
    /// RadioCombo_Dispatch
    /// </summary>
    [ComImport()]
    [Guid("78C69FFA-AC3F-4855-ABAB-BEED8BAF6237")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(((short)(TypeLibTypeFlags.FDispatchable)))]
    public interface RadioCombo_Dispatch
    {
        /// <summary>
        /// Both arguments are optional by-ref VARIANTs. Because this interface is ComImport, C#
        /// lets a caller omit them, and each omitted one is sent as Type.Missing, which IDispatch
        /// sees as a missing parameter. The result is also a VARIANT, so it arrives boxed in
        /// object, and an empty VARIANT arrives as null. Test it before converting.
        /// </summary>
        [DispId(100)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object wait(
            [MarshalAs(UnmanagedType.Struct)] [In, Out, Optional] ref object Parameter0, 
            [MarshalAs(UnmanagedType.Struct)] [In, Out, Optional] ref object Parameter1);
        
        /// <summary>
        /// The argument goes by reference as a VARIANT. Any boxed value compiles, so whether its
        /// type suits the dialog is only found out when the component receives it. The component
        /// may also write a different value back into the caller's variable.
        /// </summary>
        [DispId(101)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setFrameLabel([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        /// <summary>
        /// The same name carries DispId 104 in RadioInput_Dispatch, and 104 here is
        /// getComboVisible. Members with matching names therefore do not line up between the two
        /// components, and one interface cannot stand in for the other.
        /// </summary>
        [DispId(102)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void displayForm();
        
        /// <summary>
        /// Returns a VARIANT rather than a bool, so the component chooses the boxed type. Casting
        /// with (bool) throws unless the box holds exactly a bool, whereas Convert.ToBoolean also
        /// accepts numbers and strings such as "True".
        /// </summary>
        [DispId(104)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getComboVisible();
        
        /// <summary>
        /// Returns the component's own int through DispId 105. This is a separate member from
        /// GetHashCode on the managed wrapper, and the two need not agree.
        /// </summary>
        [DispId(105)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int hashCode();
        
        /// <summary>
        /// The current selection comes back boxed in object, with a type set by the component.
        /// Inspect or convert it rather than casting to a fixed type.
        /// </summary>
        [DispId(106)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getActiveRadio();
        
        [DispId(107)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setTitle([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        /// <summary>
        /// DispId 108 here, but in RadioInput_Dispatch setActiveRadio is 109 and 108 is setTitle.
        /// Sending 108 to the other component would therefore set its title instead of its
        /// selection.
        /// </summary>
        [DispId(108)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setActiveRadio([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        /// <summary>
        /// Marshalled as a BSTR, which the interop layer copies into a managed string and then
        /// frees. A null BSTR comes back as a null string.
        /// </summary>
        [DispId(112)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string toString();
        
        /// <summary>
        /// The int goes by value and only the label is a by-ref VARIANT. C# allows a ComImport call
        /// to drop ref, as in setRadioLabel(0, "Yes"), by copying the literal into a hidden
        /// temporary. Anything the component writes back into that VARIANT is then discarded.
        /// </summary>
        [DispId(113)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setRadioLabel([In] int Parameter0, [MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter1);
        
        /// <summary>
        /// The argument is marshalled as IDispatch, so it must be a COM object or a managed object
        /// the runtime can expose through IDispatch. The comparison itself runs inside the
        /// component.
        /// </summary>
        [DispId(114)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool equals([MarshalAs(UnmanagedType.IDispatch)] [In] object Parameter0);
        
        /// <summary>
        /// Takes one by-ref VARIANT, so text of any boxed type compiles. getComboText reads the
        /// value back, also as a VARIANT.
        /// </summary>
        [DispId(115)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setComboText([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        /// <summary>
        /// The flag travels as a VARIANT, not a bool, so a boxed bool, number or string all
        /// compile. getComboVisible returns the setting, again boxed.
        /// </summary>
        [DispId(116)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setComboVisible([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        /// <summary>
        /// A managed array placed in the object travels as a SAFEARRAY inside the VARIANT. The
        /// signature fixes neither the element type nor whether a single value is accepted.
        /// </summary>
        [DispId(117)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setComboValues([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        [DispId(118)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void notify();
        
        /// <summary>
        /// Unlike the other setters, this argument goes by value as IDispatch, so it must be an
        /// object reference and nothing is written back to the caller.
        /// </summary>
        [DispId(121)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setLANDAFENPar([MarshalAs(UnmanagedType.IDispatch)] [In] object Parameter0);
        
        /// <summary>
        /// Returns a bare IDispatch wrapped as a runtime callable wrapper in object. With no typed
        /// interface for it, its members can only be reached late-bound, for example through
        /// dynamic.
        /// </summary>
        [DispId(122)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClass();
        
        [DispId(123)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void notifyAll();
        
        /// <summary>
        /// Returns a bool directly, so unlike the object-typed getters it needs no conversion. Its
        /// DispId is 124 here and 127 in RadioInput_Dispatch.
        /// </summary>
        [DispId(124)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool hasCanceled();
        
        /// <summary>
        /// An empty VARIANT arrives as null, so guard before calling ToString on the result.
        /// </summary>
        [DispId(125)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getComboText();
    }
    
    /// <summary>
    /// RadioInput_Dispatch
    /// </summary>
    [ComImport()]
    [Guid("B570891E-80D9-44EB-A017-442EED48CEEB")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(((short)(TypeLibTypeFlags.FDispatchable)))]
    public interface RadioInput_Dispatch
    {
        /// <summary>
        /// Here wait is DispId 101, which RadioCombo_Dispatch gives to setFrameLabel. If a number
        /// disagrees with the component's own table, the call reaches a different member or fails
        /// as member not found.
        /// </summary>
        [DispId(101)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object wait(
            [MarshalAs(UnmanagedType.Struct)] [In, Out, Optional] ref object Parameter0, 
            [MarshalAs(UnmanagedType.Struct)] [In, Out, Optional] ref object Parameter1);
        
        /// <summary>
        /// Same by-ref VARIANT shape as on the other component, and both use DispId 102.
        /// </summary>
        [DispId(102)]
        void setFrameLabel([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        /// <summary>
        /// DispId 104, where RadioCombo_Dispatch uses 102.
        /// </summary>
        [DispId(104)]
        void displayForm();
        
        [DispId(106)]
        int hashCode();
        
        /// <summary>
        /// The selection arrives boxed with a type chosen by the component, so convert it rather
        /// than cast it.
        /// </summary>
        [DispId(107)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getActiveRadio();
        
        /// <summary>
        /// DispId 108 belongs to setActiveRadio on the other component, so a call sent with the
        /// wrong table would change the selection.
        /// </summary>
        [DispId(108)]
        void setTitle([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        [DispId(109)]
        void setActiveRadio([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        /// <summary>
        /// A null BSTR comes back as a null string.
        /// </summary>
        [DispId(112)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string toString();
        
        /// <summary>
        /// Only the second argument is a by-ref VARIANT. Unlike RadioCombo_Dispatch, the int here
        /// carries no [In] marking, though an int is passed by value either way.
        /// </summary>
        [DispId(113)]
        void setRadioLabel(int Parameter0, [MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter1);
        
        /// <summary>
        /// Requires an IDispatch-capable argument. The comparison runs inside the component.
        /// </summary>
        [DispId(114)]
        bool equals([MarshalAs(UnmanagedType.IDispatch)] [In] object Parameter0);
        
        /// <summary>
        /// Returns the field's content as a VARIANT, so an empty one arrives as null.
        /// </summary>
        [DispId(115)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getText();
        
        /// <summary>
        /// Returns a VARIANT rather than a bool, so use Convert.ToBoolean instead of a cast, which
        /// would throw on a boxed number.
        /// </summary>
        [DispId(116)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getTextVisible();
        
        [DispId(118)]
        void notify();
        
        /// <summary>
        /// The flag goes as a by-ref VARIANT, so any boxed type compiles. getTextVisible returns it
        /// boxed.
        /// </summary>
        [DispId(121)]
        void setTextVisible([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        /// <summary>
        /// The argument goes by value as IDispatch, so nothing returns through it.
        /// </summary>
        [DispId(122)]
        void setLANDAFENPar([MarshalAs(UnmanagedType.IDispatch)] [In] object Parameter0);
        
        /// <summary>
        /// The result is an untyped wrapper reachable only late-bound.
        /// </summary>
        [DispId(123)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClass();
        
        /// <summary>
        /// setText (124) and setTextValue (125) share the same signature but are distinct DispIds.
        /// Swapping them calls the other member without any compile-time warning.
        /// </summary>
        [DispId(124)]
        void setText([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        [DispId(125)]
        void setTextValue([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        [DispId(126)]
        void notifyAll();
        
        /// <summary>
        /// Returns a bool directly. Its DispId is 127 here and 124 on the other component.
        /// </summary>
        [DispId(127)]
        bool hasCanceled();
    }
    
    /// <summary>
    /// RadioComboClass
    /// </summary>
    [TypeLibType(((short)(TypeLibTypeFlags.FCanCreate)))]
    [Guid("622A87A2-C251-4843-9248-D67C2A7AF904")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class RadioComboClass : RadioCombo_Dispatch, RadioCombo
    {
        
        // RadioCombo
        
        [DispId(100)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object wait(
            [MarshalAs(UnmanagedType.Struct)] [In, Out, Optional] ref object Parameter0, 
            [MarshalAs(UnmanagedType.Struct)] [In, Out, Optional] ref object Parameter1);
        
        /// <summary>
        /// Every member of RadioComboClass is extern and virtual, with no managed body. The runtime
        /// forwards each call to the COM object using the DispId on it, which must equal the one in
        /// RadioCombo_Dispatch for the same member.
        /// </summary>
        [DispId(101)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void setFrameLabel([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        /// <summary>
        /// Must keep DispId 102 to match the interface entry.
        /// </summary>
        [DispId(102)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void displayForm();
        
        [DispId(104)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getComboVisible();
        
        /// <summary>
        /// Keeps 105, matching the interface.
        /// </summary>
        [DispId(105)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int hashCode();
        
        [DispId(106)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getActiveRadio();
        
        [DispId(107)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void setTitle([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        /// <summary>
        /// DispId 108, matching RadioCombo_Dispatch. Editing either copy alone would leave the
        /// class and the interface calling different members.
        /// </summary>
        [DispId(108)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void setActiveRadio([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        [DispId(112)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string toString();
        
        /// <summary>
        /// As a method of a ComImport class, it also accepts a literal label without ref, through a
        /// hidden temporary.
        /// </summary>
        [DispId(113)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void setRadioLabel(
            [In] int Parameter0, 
            [MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter1);
        
        [DispId(114)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool equals([MarshalAs(UnmanagedType.IDispatch)] [In] object Parameter0);
        
        [DispId(115)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void setComboText([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        [DispId(116)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void setComboVisible([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        /// <summary>
        /// The array in the object travels as a SAFEARRAY.
        /// </summary>
        [DispId(117)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void setComboValues([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        [DispId(118)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void notify();
        
        /// <summary>
        /// A by-value IDispatch argument.
        /// </summary>
        [DispId(121)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void setLANDAFENPar([MarshalAs(UnmanagedType.IDispatch)] [In] object Parameter0);
        
        [DispId(122)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClass();
        
        [DispId(123)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void notifyAll();
        
        /// <summary>
        /// Returns a plain bool.
        /// </summary>
        [DispId(124)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool hasCanceled();
        
        /// <summary>
        /// An empty VARIANT arrives as null.
        /// </summary>
        [DispId(125)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getComboText();
    }
    
    /// <summary>
    /// RadioInputClass
    /// </summary>
    [TypeLibType(((short)(TypeLibTypeFlags.FCanCreate)))]
    [Guid("E35FA991-EA18-431B-BC66-B6332938113F")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class RadioInputClass : RadioInput_Dispatch, RadioInput
    {
        
        // RadioInput
        
        [DispId(101)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object wait(
            [MarshalAs(UnmanagedType.Struct)] [In, Out, Optional] ref object Parameter0, 
            [MarshalAs(UnmanagedType.Struct)] [In, Out, Optional] ref object Parameter1);
        
        /// <summary>
        /// Every extern member of RadioInputClass must carry the same DispId as in
        /// RadioInput_Dispatch. For example, setFrameLabel keeps 102 in both.
        /// </summary>
        [DispId(102)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void setFrameLabel([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        /// <summary>
        /// DispId 104 here, matching RadioInput_Dispatch and not RadioComboClass.
        /// </summary>
        [DispId(104)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void displayForm();
        
        [DispId(106)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int hashCode();
        
        [DispId(107)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getActiveRadio();
        
        [DispId(108)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void setTitle([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        /// <summary>
        /// DispId 109, matching RadioInput_Dispatch. A caller who uses 108 would reach setTitle.
        /// </summary>
        [DispId(109)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void setActiveRadio([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        [DispId(112)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string toString();
        
        /// <summary>
        /// Through this ComImport class, setRadioLabel(0, "Yes") compiles without ref, and any
        /// value the component writes back is discarded.
        /// </summary>
        [DispId(113)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void setRadioLabel(
            [In] int Parameter0, 
            [MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter1);
        
        [DispId(114)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool equals([MarshalAs(UnmanagedType.IDispatch)] [In] object Parameter0);
        
        /// <summary>
        /// An empty VARIANT arrives as null.
        /// </summary>
        [DispId(115)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getText();
        
        [DispId(116)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getTextVisible();
        
        [DispId(118)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void notify();
        
        /// <summary>
        /// The flag travels as a by-ref VARIANT.
        /// </summary>
        [DispId(121)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void setTextVisible([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        [DispId(122)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void setLANDAFENPar([MarshalAs(UnmanagedType.IDispatch)] [In] object Parameter0);
        
        [DispId(123)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClass();
        
        /// <summary>
        /// Keeps 124, matching the interface, and must stay distinct from setTextValue.
        /// </summary>
        [DispId(124)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void setText([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        /// <summary>
        /// Keeps 125, matching the interface.
        /// </summary>
        [DispId(125)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void setTextValue([MarshalAs(UnmanagedType.Struct)] [In, Out] ref object Parameter0);
        
        [DispId(126)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void notifyAll();
        
        /// <summary>
        /// DispId 127 must match the interface, and the bool returns without conversion.
        /// </summary>
        [DispId(127)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool hasCanceled();
    }
}
