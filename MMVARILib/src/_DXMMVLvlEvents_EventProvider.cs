/*
 * Wires the level meter's six mouse events to one connection point, found by the GUID of
 * _DXMMVLvlEvents, and advises one sink per added handler.
 */
using System;

namespace MMVARILib {
    /// <summary>
    /// Serves _DXMMVLvlEvents_Event for the level meter: the runtime creates it with the control
    /// object when a caller adds the first handler.
    /// </summary>
    internal sealed class _DXMMVLvlEvents_EventProvider : ConnectionPointEventProvider, _DXMMVLvlEvents_Event {

        public _DXMMVLvlEvents_EventProvider(object pointContainer) : base(pointContainer, typeof(_DXMMVLvlEvents)) {
        }

        /// <summary>
        /// The sink passes on only calls that match its handler's type, so a move handler never
        /// sees button events.
        /// </summary>
        protected override object CreateSink(Delegate handler) {
            return new _DXMMVLvlEvents_SinkHelper(handler);
        }

        /// <summary>
        /// Adding a handler advises at once. Removing one unadvises the most recently added equal
        /// handler.
        /// </summary>
        public event _DXMMVLvlEvents_OnLMouseDownEventHandler OnLMouseDown { add { Add(value); } remove { Remove(value); } }
        public event _DXMMVLvlEvents_OnLMouseUpEventHandler OnLMouseUp { add { Add(value); } remove { Remove(value); } }
        public event _DXMMVLvlEvents_OnLMouseMoveEventHandler OnLMouseMove { add { Add(value); } remove { Remove(value); } }
        public event _DXMMVLvlEvents_OnRMouseDownEventHandler OnRMouseDown { add { Add(value); } remove { Remove(value); } }
        public event _DXMMVLvlEvents_OnRMouseUpEventHandler OnRMouseUp { add { Add(value); } remove { Remove(value); } }
        public event _DXMMVLvlEvents_OnRMouseMoveEventHandler OnRMouseMove { add { Add(value); } remove { Remove(value); } }
    }
}
