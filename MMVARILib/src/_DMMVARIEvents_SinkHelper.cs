/*
 * The control calls the method on every sink advised at its point. Each method casts the stored
 * handler to its own event's delegate type and does nothing when the cast gives null. A delegate
 * does not cast to an unrelated delegate type, so a handler added to OnRxChar is ignored by every
 * method except OnRxChar.
 */
using System;
using System.Runtime.InteropServices;

namespace MMVARILib {
    /// <summary>
    /// The sink advised for one handler: the control calls the _DMMVARIEvents method, and the sink
    /// passes its arguments, ref ones both ways, to the handler if it is that event's.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _DMMVARIEvents_SinkHelper : _DMMVARIEvents {

        /// <summary>
        /// Set once, at construction. It may be a multicast delegate, and then Invoke calls each of
        /// its targets in turn.
        /// </summary>
        private readonly Delegate m_Handler;

        internal _DMMVARIEvents_SinkHelper(Delegate handler) {
            m_Handler = handler;
        }

        /// <summary>
        /// The two ref ints are passed on to the handler by reference, so whatever the handler
        /// writes reaches the caller of this method.
        /// </summary>
        public void OnDrawWave(short wCount, ref int pArray1, ref int pArray2) {
            (m_Handler as _DMMVARIEvents_OnDrawWaveEventHandler)?.Invoke(wCount, ref pArray1, ref pArray2);
        }
        public void OnDrawFFT(short wCount, ref int pArray) {
            (m_Handler as _DMMVARIEvents_OnDrawFFTEventHandler)?.Invoke(wCount, ref pArray);
        }
        /// <summary>
        /// A handler that assigns wChar sets the value the control reads back after the call, as
        /// the second test in EventProviderTests checks.
        /// </summary>
        public void OnGetTxChar(ref short wChar) {
            (m_Handler as _DMMVARIEvents_OnGetTxCharEventHandler)?.Invoke(ref wChar);
        }
        public void OnPTT(short wTX) {
            (m_Handler as _DMMVARIEvents_OnPTTEventHandler)?.Invoke(wTX);
        }
        public void OnTxState(short wState) {
            (m_Handler as _DMMVARIEvents_OnTxStateEventHandler)?.Invoke(wState);
        }
        public void OnPlayBack(short wStat) {
            (m_Handler as _DMMVARIEvents_OnPlayBackEventHandler)?.Invoke(wStat);
        }
        public void OnSpeed(short nIndex, double dblSpeed) {
            (m_Handler as _DMMVARIEvents_OnSpeedEventHandler)?.Invoke(nIndex, dblSpeed);
        }
        public void OnClockAdjust(ref int pArray) {
            (m_Handler as _DMMVARIEvents_OnClockAdjustEventHandler)?.Invoke(ref pArray);
        }
        public void OnTiming(short nIndex, int dwTiming, short wUnit) {
            (m_Handler as _DMMVARIEvents_OnTimingEventHandler)?.Invoke(nIndex, dwTiming, wUnit);
        }
        public void OnTxCarrier(short wFreq) {
            (m_Handler as _DMMVARIEvents_OnTxCarrierEventHandler)?.Invoke(wFreq);
        }
        public void OnRxCarrier(short nIndex, short wFreq) {
            (m_Handler as _DMMVARIEvents_OnRxCarrierEventHandler)?.Invoke(nIndex, wFreq);
        }
        public void OnNET(short bNET) {
            (m_Handler as _DMMVARIEvents_OnNETEventHandler)?.Invoke(bNET);
        }
        /// <summary>
        /// strMode arrives as a BSTR and is marshaled to a string before the handler sees it.
        /// </summary>
        public void OnMode(short nIndex, short mIndex, [MarshalAs(UnmanagedType.BStr)] string strMode) {
            (m_Handler as _DMMVARIEvents_OnModeEventHandler)?.Invoke(nIndex, mIndex, strMode);
        }
        public void OnRxChar(short nIndex, [MarshalAs(UnmanagedType.BStr)] string strChar, short wChar) {
            (m_Handler as _DMMVARIEvents_OnRxCharEventHandler)?.Invoke(nIndex, strChar, wChar);
        }
        public void OnError(short nErrorCode) {
            (m_Handler as _DMMVARIEvents_OnErrorEventHandler)?.Invoke(nErrorCode);
        }
    }
}
