using System;
using System.Runtime.InteropServices;

namespace MMVARILib {
    /// <summary>
    /// Coclass interface of the level meter, so a caller writes new XMMVLvl() and gets an
    /// XMMVLvlClass. It carries the GUID of _DXMMVLvl, the interface the runtime queries when it casts.
    /// </summary>
    [ComImport]
    [Guid("6B314F73-EBB7-47A2-963E-732DEDF87C83")]
    [CoClass(typeof(XMMVLvlClass))]
    public interface XMMVLvl : _DXMMVLvl, _DXMMVLvlEvents_Event {
    }
}
