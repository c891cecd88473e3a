/*
 * Declares the IDispatch event interface of the view control and a delegate for each of its twelve
 * mouse events. Events with DispIds 1 to 6 carry one short called wFreq, derived by the component
 * from the pointer position. Events with DispIds 7 to 12 carry raw wX and wY window coordinates. A
 * handler has to pick the family that gives the value it needs.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MMVARILib {
    [ComImport]
    [Guid("C5F81D0F-BF24-4300-92FA-DFB6DE38C101")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DXMMVViewEvents {

        /// <summary>
        /// Unlike the level control's events, the right-button move event here has DispId 5 and the
        /// up event has DispId 6. Anything matched by number has to follow this order.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        void OnLMouseDown(short wFreq);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        void OnLMouseUp(short wFreq);
        [DispId(3), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        void OnLMouseMove(short wFreq);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        void OnRMouseDown(short wFreq);
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        void OnRMouseMove(short wFreq);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        void OnRMouseUp(short wFreq);
        /// <summary>
        /// The Windows-prefixed events pass coordinates as two 16-bit shorts, so each coordinate
        /// must fit in the short range.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        [DispId(7)]
        void OnWindowsLMouseDown(short wX, short wY);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(8)]
        void OnWindowsLMouseUp(short wX, short wY);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        [DispId(9)]
        void OnWindowsRMouseUp(short wX, short wY);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(10)]
        void OnWindowsRMouseDown(short wX, short wY);
        /// <summary>
        /// Of all the mouse events, only the move event also carries an int flag word, dwFlag,
        /// ahead of the coordinates.
        /// </summary>
        [DispId(11), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        void OnWindowsMouseMove(int dwFlag, short wX, short wY);
        /// <summary>
        /// There is a double-click event for the left button only, with DispId 12.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        [DispId(12)]
        void OnWindowsLMouseDblClk(short wX, short wY);
    }
    /// <summary>
    /// Each delegate repeats its method's arguments, either one wFreq, or wX and wY, or dwFlag with
    /// wX and wY. This lets handlers be bound with the exact signature the event uses.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnLMouseDownEventHandler(short wFreq);
    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnLMouseMoveEventHandler(short wFreq);
    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnLMouseUpEventHandler(short wFreq);
    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnRMouseDownEventHandler(short wFreq);
    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnRMouseMoveEventHandler(short wFreq);
    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnRMouseUpEventHandler(short wFreq);
    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnWindowsLMouseDblClkEventHandler(short wX, short wY);
    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnWindowsLMouseDownEventHandler(short wX, short wY);
    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnWindowsLMouseUpEventHandler(short wX, short wY);
    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnWindowsMouseMoveEventHandler(int dwFlag, short wX, short wY);
    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnWindowsRMouseDownEventHandler(short wX, short wY);
    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnWindowsRMouseUpEventHandler(short wX, short wY);
}
