/*
 * Declares the IDispatch event interface of the level control and a delegate for each of its six
 * mouse events. There are left and right variants of down, up and move, with DispIds 1 to 6. Each
 * event passes a single short called level, not window coordinates, so handlers get a value the
 * component has already worked out.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MMVARILib {
    [Guid("5056F966-CBCD-4D96-B1EF-7BD85FFAE45B")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DXMMVLvlEvents {

        /// <summary>
        /// The DispIds run down, up, move for the left button and then for the right one. The
        /// component calls by these numbers, so they must not be reordered.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        void OnLMouseDown(short level);
        [DispId(2), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        void OnLMouseUp(short level);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        void OnLMouseMove(short level);
        [DispId(4), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        void OnRMouseDown(short level);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        [DispId(5)]
        void OnRMouseUp(short level);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        [DispId(6)]
        void OnRMouseMove(short level);
    }
    /// <summary>
    /// The delegates are listed alphabetically, not in DispId order. Each delegate takes the same
    /// single short argument as its interface method.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DXMMVLvlEvents_OnLMouseDownEventHandler(short level);
    [ComVisible(false)]
    public delegate void _DXMMVLvlEvents_OnLMouseMoveEventHandler(short level);
    [ComVisible(false)]
    public delegate void _DXMMVLvlEvents_OnLMouseUpEventHandler(short level);
    [ComVisible(false)]
    public delegate void _DXMMVLvlEvents_OnRMouseDownEventHandler(short level);
    [ComVisible(false)]
    public delegate void _DXMMVLvlEvents_OnRMouseMoveEventHandler(short level);
    [ComVisible(false)]
    public delegate void _DXMMVLvlEvents_OnRMouseUpEventHandler(short level);
}
