/*
 * All fifteen events share one connection point and one cookie list. Every handler, whatever its
 * event, gets a full _DMMVARIEvents sink of its own, and that sink passes on only the calls that
 * match its handler's delegate type.
 */
using System;

namespace MMVARILib {
    /// <summary>
    /// Serves _DMMVARIEvents_Event for the modem: the runtime creates it with the control object
    /// when a caller adds the first handler.
    /// </summary>
    internal sealed class _DMMVARIEvents_EventProvider : ConnectionPointEventProvider, _DMMVARIEvents_Event {

        /// <summary>
        /// Passing typeof(_DMMVARIEvents) makes the base look up the point by that interface's
        /// GUID.
        /// </summary>
        public _DMMVARIEvents_EventProvider(object pointContainer) : base(pointContainer, typeof(_DMMVARIEvents)) {
        }

        protected override object CreateSink(Delegate handler) {
            // A new sink is made for each Add. Adding one handler twice leaves two sinks advised,
            // and the handler then runs twice per event.
            return new _DMMVARIEvents_SinkHelper(handler);
        }

        /// <summary>
        /// Each accessor only forwards to the base. The delegate's own type is what later decides
        /// which event its sink passes on.
        /// </summary>
        public event _DMMVARIEvents_OnDrawWaveEventHandler OnDrawWave { add { Add(value); } remove { Remove(value); } }
        public event _DMMVARIEvents_OnDrawFFTEventHandler OnDrawFFT { add { Add(value); } remove { Remove(value); } }
        public event _DMMVARIEvents_OnGetTxCharEventHandler OnGetTxChar { add { Add(value); } remove { Remove(value); } }
        public event _DMMVARIEvents_OnPTTEventHandler OnPTT { add { Add(value); } remove { Remove(value); } }
        public event _DMMVARIEvents_OnTxStateEventHandler OnTxState { add { Add(value); } remove { Remove(value); } }
        public event _DMMVARIEvents_OnPlayBackEventHandler OnPlayBack { add { Add(value); } remove { Remove(value); } }
        public event _DMMVARIEvents_OnSpeedEventHandler OnSpeed { add { Add(value); } remove { Remove(value); } }
        public event _DMMVARIEvents_OnClockAdjustEventHandler OnClockAdjust { add { Add(value); } remove { Remove(value); } }
        public event _DMMVARIEvents_OnTimingEventHandler OnTiming { add { Add(value); } remove { Remove(value); } }
        public event _DMMVARIEvents_OnTxCarrierEventHandler OnTxCarrier { add { Add(value); } remove { Remove(value); } }
        public event _DMMVARIEvents_OnRxCarrierEventHandler OnRxCarrier { add { Add(value); } remove { Remove(value); } }
        public event _DMMVARIEvents_OnNETEventHandler OnNET { add { Add(value); } remove { Remove(value); } }
        public event _DMMVARIEvents_OnModeEventHandler OnMode { add { Add(value); } remove { Remove(value); } }
        public event _DMMVARIEvents_OnRxCharEventHandler OnRxChar { add { Add(value); } remove { Remove(value); } }
        public event _DMMVARIEvents_OnErrorEventHandler OnError { add { Add(value); } remove { Remove(value); } }
    }
}
