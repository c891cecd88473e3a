using System;
using System.Runtime.InteropServices;

namespace MMVARILib {
    /// <summary>
    /// The sink advised for one handler: the control calls the _DXMMVLvlEvents method, and the sink
    /// passes its arguments, ref ones both ways, to the handler if it is that event's.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _DXMMVLvlEvents_SinkHelper : _DXMMVLvlEvents {

        private readonly Delegate m_Handler;

        internal _DXMMVLvlEvents_SinkHelper(Delegate handler) {
            m_Handler = handler;
        }

        public void OnLMouseDown(short level) {
            (m_Handler as _DXMMVLvlEvents_OnLMouseDownEventHandler)?.Invoke(level);
        }
        public void OnLMouseUp(short level) {
            (m_Handler as _DXMMVLvlEvents_OnLMouseUpEventHandler)?.Invoke(level);
        }
        public void OnLMouseMove(short level) {
            (m_Handler as _DXMMVLvlEvents_OnLMouseMoveEventHandler)?.Invoke(level);
        }
        public void OnRMouseDown(short level) {
            (m_Handler as _DXMMVLvlEvents_OnRMouseDownEventHandler)?.Invoke(level);
        }
        public void OnRMouseUp(short level) {
            (m_Handler as _DXMMVLvlEvents_OnRMouseUpEventHandler)?.Invoke(level);
        }
        public void OnRMouseMove(short level) {
            (m_Handler as _DXMMVLvlEvents_OnRMouseMoveEventHandler)?.Invoke(level);
        }
    }
}
