using System;
using System.Runtime.InteropServices;

namespace MMVARILib {
    /// <summary>
    /// The level meter's events, one for each method of _DXMMVLvlEvents: adding a handler advises a
    /// sink on the control's connection point for _DXMMVLvlEvents, removing it unadvises the sink.
    /// </summary>
    [ComEventInterface(typeof(_DXMMVLvlEvents), typeof(_DXMMVLvlEvents_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface _DXMMVLvlEvents_Event {

        event _DXMMVLvlEvents_OnLMouseDownEventHandler OnLMouseDown;
        event _DXMMVLvlEvents_OnLMouseUpEventHandler OnLMouseUp;
        event _DXMMVLvlEvents_OnLMouseMoveEventHandler OnLMouseMove;
        event _DXMMVLvlEvents_OnRMouseDownEventHandler OnRMouseDown;
        event _DXMMVLvlEvents_OnRMouseUpEventHandler OnRMouseUp;
        event _DXMMVLvlEvents_OnRMouseMoveEventHandler OnRMouseMove;
    }
}
