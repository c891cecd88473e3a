/*
 * Declares the IDispatch event interface of a button control, with only two parameterless events:
 * left click as DispId 1 and right click as DispId 2. It also declares a matching delegate for
 * each, so managed handlers can be attached.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MMVARILib {
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("636224D0-2F16-4FE6-B2C9-EF06D770CA2C")]
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _DXMMVBtnEvents {

        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        [DispId(1)]
        void OnLButtonClick();
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        void OnRButtonClick();
    }
    [ComVisible(false)]
    public delegate void _DXMMVBtnEvents_OnLButtonClickEventHandler();
    [ComVisible(false)]
    public delegate void _DXMMVBtnEvents_OnRButtonClickEventHandler();
}
