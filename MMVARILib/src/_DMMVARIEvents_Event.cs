using System;
using System.Runtime.InteropServices;

namespace MMVARILib {
    /// <summary>
    /// The modem's events, one for each method of _DMMVARIEvents: adding a handler advises a sink
    /// on the control's connection point for _DMMVARIEvents, removing it unadvises the sink.
    /// </summary>
    [ComEventInterface(typeof(_DMMVARIEvents), typeof(_DMMVARIEvents_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface _DMMVARIEvents_Event {

        event _DMMVARIEvents_OnDrawWaveEventHandler OnDrawWave;
        event _DMMVARIEvents_OnDrawFFTEventHandler OnDrawFFT;
        event _DMMVARIEvents_OnGetTxCharEventHandler OnGetTxChar;
        event _DMMVARIEvents_OnPTTEventHandler OnPTT;
        event _DMMVARIEvents_OnTxStateEventHandler OnTxState;
        event _DMMVARIEvents_OnPlayBackEventHandler OnPlayBack;
        event _DMMVARIEvents_OnSpeedEventHandler OnSpeed;
        event _DMMVARIEvents_OnClockAdjustEventHandler OnClockAdjust;
        event _DMMVARIEvents_OnTimingEventHandler OnTiming;
        event _DMMVARIEvents_OnTxCarrierEventHandler OnTxCarrier;
        event _DMMVARIEvents_OnRxCarrierEventHandler OnRxCarrier;
        event _DMMVARIEvents_OnNETEventHandler OnNET;
        event _DMMVARIEvents_OnModeEventHandler OnMode;
        event _DMMVARIEvents_OnRxCharEventHandler OnRxChar;
        event _DMMVARIEvents_OnErrorEventHandler OnError;
    }
}
