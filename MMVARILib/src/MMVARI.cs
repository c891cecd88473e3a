using System;
using System.Runtime.InteropServices;

namespace MMVARILib {
    /// <summary>
    /// Coclass interface of the modem control, so a caller writes new MMVARI() and gets an
    /// MMVARIClass. It carries the GUID of _DMMVARI, the interface the runtime queries when it casts.
    /// </summary>
    [ComImport]
    [Guid("10CAE028-61E1-457D-8616-274D34DA110D")]
    [CoClass(typeof(MMVARIClass))]
    public interface MMVARI : _DMMVARI, _DMMVARIEvents_Event {
    }
}
