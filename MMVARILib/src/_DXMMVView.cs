/*
 * Declares the hidden dispatch interface of the view control. It combines drawing calls that take
 * a 32-bit handle with indexed properties for colours, a level, a palette and message strings.
 * Methods use DispIds 22 to 26, properties use 33 and below, and Refresh uses the standard id
 * -550. Each property is a get_ and set_ method pair sharing one DispId, and the shared id is what
 * makes the component treat the pair as one property.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace MMVARILib {
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    [Guid("D821B75D-3E58-4A6E-A602-392FE4B90F50")]
    [ComImport]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DXMMVView {

        /// <summary>
        /// Draw, DrawWave, DrawFreqErr and DrawSmallWater all take dwHandle as an int, so the
        /// caller must supply a value that fits in 32 bits.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(22)]
        void Draw(int dwHandle);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(23)]
        void DrawWave(int dwHandle);

        /// <summary>
        /// The getter and setter share DispId 28 and are marked SpecialName, so they form one
        /// property indexed by nIndex. The getter is called as a property get and the setter as a
        /// property put. OLE_COLOR values marshal as a 32-bit unsigned integer.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(28)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_ColorWater(short nIndex);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(28)]
        void set_ColorWater(short nIndex, [ComAliasName("stdole.OLE_COLOR")] uint p1);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(29)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_ColorWave(short nIndex);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, SpecialName]
        [DispId(29)]
        void set_ColorWave(short nIndex, [ComAliasName("stdole.OLE_COLOR")] uint p1);
        /// <summary>
        /// wWaterLevel is a 16-bit property indexed by nIndex, sharing DispId 30 between its get
        /// and set.
        /// </summary>
        [DispId(30), MethodImpl(MethodImplOptions.InternalCall), PreserveSig, SpecialName]
        short get_wWaterLevel(short nIndex);
        [DispId(30), MethodImpl(MethodImplOptions.InternalCall), PreserveSig, SpecialName]
        void set_wWaterLevel(short nIndex, short p1);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(31)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_WaterPalette(short nIndex);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, SpecialName]
        [DispId(31)]
        void set_WaterPalette(short nIndex, [ComAliasName("stdole.OLE_COLOR")] uint p1);
        /// <summary>
        /// The string properties strMsg and strErrorMsg are marshaled as BSTR in both directions.
        /// The getter's return value is converted to a managed string, and the setter's p1 is
        /// copied into a BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, SpecialName]
        [DispId(32)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_strMsg(short nIndex);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, SpecialName]
        [DispId(32)]
        void set_strMsg(short nIndex, [MarshalAs(UnmanagedType.BStr)] string p1);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(24)]
        void ClearWater();
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        [DispId(25)]
        void DrawFreqErr(int dwHandle, short nIndex);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, SpecialName]
        [DispId(33)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_ColorFreqErr(short nIndex);
        [SpecialName, PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(33)]
        void set_ColorFreqErr(short nIndex, [ComAliasName("stdole.OLE_COLOR")] uint p1);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(26)]
        void DrawSmallWater(int dwHandle, short nIndex);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(34)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_strErrorMsg(short nIndex);
        [DispId(34), MethodImpl(MethodImplOptions.InternalCall), PreserveSig, SpecialName]
        void set_strErrorMsg(short nIndex, [MarshalAs(UnmanagedType.BStr)] string p1);
        /// <summary>
        /// DispId -550 is the standard DISPID_REFRESH, so this is the conventional refresh method
        /// exposed by controls.
        /// </summary>
        [DispId(-550), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        void Refresh();
    }
}
