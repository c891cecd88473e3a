/*
 * Declares the dispatch-only event interface of the MMVARI control, together with one delegate per
 * event whose parameters match the method. The interface has fifteen notification methods,
 * numbered by DispId 1 through 15. Because it is IDispatch-only, the component finds each method
 * by its DispId, not by its position in the interface. A changed DispId, or a parameter type that
 * no longer matches, breaks delivery of that event. The delegates give managed code a typed
 * handler shape for the same notifications.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MMVARILib {
    /// <summary>
    /// ComImport means the runtime supplies the implementation and this declaration adds none. The
    /// Guid must equal the event interface id in the component's type library, because an event
    /// connection is requested by that id.
    /// </summary>
    [ComImport]
    [Guid("77710981-37E2-42A5-B89E-37638EE10779")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _DMMVARIEvents {

        /// <summary>
        /// Each buffer is declared as a single int passed by reference, with wCount as a separate
        /// 16-bit value. The handler gets the address of the first int, and nothing in the
        /// signature links the count to that buffer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        [DispId(1)]
        void OnDrawWave(short wCount, ref int pArray1, ref int pArray2);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        void OnDrawFFT(short wCount, ref int pArray);
        /// <summary>
        /// Because wChar is passed by ref, a handler can assign it, and the new value is marshaled
        /// back to the caller when the handler returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        [DispId(3)]
        void OnGetTxChar(ref short wChar);
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        void OnPTT(short wTX);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        [DispId(5)]
        void OnTxState(short wState);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        [DispId(6)]
        void OnPlayBack(short wStat);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        [DispId(7)]
        void OnSpeed(short nIndex, double dblSpeed);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        [DispId(8)]
        void OnClockAdjust(ref int pArray);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        [DispId(9)]
        void OnTiming(short nIndex, int dwTiming, short wUnit);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(10)]
        void OnTxCarrier(short wFreq);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        [DispId(11)]
        void OnRxCarrier(short nIndex, short wFreq);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        [DispId(12)]
        void OnNET(short bNET);
        /// <summary>
        /// strMode is marshaled as a BSTR, and the interop layer turns it into a managed string
        /// before the handler runs.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        [DispId(13)]
        void OnMode(short nIndex, short mIndex, [MarshalAs(UnmanagedType.BStr)] string strMode);
        /// <summary>
        /// The character arrives in two forms, as a BSTR string and as a 16-bit code in wChar.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        [DispId(14)]
        void OnRxChar(short nIndex, [MarshalAs(UnmanagedType.BStr)] string strChar, short wChar);
        [DispId(15), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        void OnError(short nErrorCode);
    }
    /// <summary>
    /// Each delegate repeats its method's parameter list, including ref and BStr marshaling, so a
    /// handler matches the event exactly. ComVisible(false) keeps the delegates out of any exported
    /// type library.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnClockAdjustEventHandler(ref int pArray);
    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnDrawFFTEventHandler(short wCount, ref int pArray);
    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnDrawWaveEventHandler(short wCount, ref int pArray1, ref int pArray2);
    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnErrorEventHandler(short nErrorCode);
    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnGetTxCharEventHandler(ref short wChar);
    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnModeEventHandler(short nIndex, short mIndex, [MarshalAs(UnmanagedType.BStr)] string strMode);
    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnNETEventHandler(short bNET);
    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnPTTEventHandler(short wTX);
    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnPlayBackEventHandler(short wStat);
    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnRxCarrierEventHandler(short nIndex, short wFreq);
    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnRxCharEventHandler(short nIndex, [MarshalAs(UnmanagedType.BStr)] string strChar, short wChar);
    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnSpeedEventHandler(short nIndex, double dblSpeed);
    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnTimingEventHandler(short nIndex, int dwTiming, short wUnit);
    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnTxCarrierEventHandler(short wFreq);
    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnTxStateEventHandler(short wState);
}
