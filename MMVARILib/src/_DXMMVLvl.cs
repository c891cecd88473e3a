/*
 * Declares a hidden dispatch interface with three drawing calls for a level control, reached by
 * DispIds 10 to 12. Clear resets the display, Draw renders into a caller-supplied 32-bit handle at
 * an index, and DrawCustom takes three explicit short values.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MMVARILib {
    [ComImport]
    [Guid("6B314F73-EBB7-47A2-963E-732DEDF87C83")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DXMMVLvl {

        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(10)]
        void Clear();
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(11)]
        void Draw(int dwHandle, short nIndex);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(12)]
        void DrawCustom(short wSig, short wSq, short fOver);
    }
}
