/*
 * Declares the modem control's members as an IDispatch interface, so each call reaches the control
 * by the DispId on its declaration and not by a vtable slot. Indexed values appear as pairs of
 * get_ and set_ methods marked SpecialName that share one DispId. A value with only a get_ is
 * read-only through this interface. Strings cross as BSTR and ref arguments travel both ways.
 * DispIds are written partly in hex and partly in decimal.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MMVARILib {
    /// <summary>
    /// Dispatch interface of the modem control, with the members MMVARIClass implements and the
    /// same DispIds. The control's own interface id is not known here, so this GUID is new.
    /// </summary>
    [ComImport]
    [Guid("10CAE028-61E1-457D-8616-274D34DA110D")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DMMVARI {

        /// <summary>
        /// The getter and setter of this value both carry DispId 0x4e (78). Callers invoke
        /// get_strMode and set_strMode directly and pass the index each time.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x4e)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_strMode(short nIndex);
        /// <summary>
        /// In every setter here the new value comes last, after the index.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x4e)]
        void set_strMode(short nIndex, [MarshalAs(UnmanagedType.BStr)] string p1);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x4f)]
        double get_dblSpeed(short nIndex);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x4f)]
        void set_dblSpeed(short nIndex, double p1);
        /// <summary>
        /// DispId 80 is decimal. 0x4f is 79, so the numbers run on one by one, and 0x51 is 81.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(80)]
        short get_wRxCarrier(short nIndex);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(80)]
        void set_wRxCarrier(short nIndex, short p1);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x51)]
        short get_bRxEnabled(short nIndex);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x51)]
        void set_bRxEnabled(short nIndex, short p1);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x52)]
        short get_wSQLevel(short nIndex);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x52)]
        void set_wSQLevel(short nIndex, short p1);
        /// <summary>
        /// Plain methods take DispIds from 0x38 (56) to 0x4c (76), apart from AboutBox. The indexed
        /// values run from 0x4e (78) to 0x63 (99), so the two ranges do not overlap.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x38)]
        void SendTone();
        /// <summary>
        /// Only a getter is declared for DispId 0x53, so bSQ can be read but not written here. The
        /// same holds for wSN, bSync, dblFreqError, dblBandWidth, wMetricMFSK, bCodeMM, bOverLevel,
        /// wRxCenter and bCodeBAUDOT.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x53)]
        short get_bSQ(short nIndex);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x54)]
        short get_wSN(short nIndex);
        /// <summary>
        /// The control returns its result in a VARIANT, which the runtime converts to bool.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x39)]
        bool PlayBack(short wSec);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x3a)]
        void SetTX(short wCmd);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x3b)]
        short SendText([MarshalAs(UnmanagedType.BStr)] string strText);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(60)]
        short SendCWID([MarshalAs(UnmanagedType.BStr)] string strText);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x3d)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetSendText();
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x3e)]
        void AdjustClock(short wWidth);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x3f)]
        void SetClockAdjust(short wTone, double dblSampleFreq);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x55)]
        short get_wCharset(short nIndex);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x55)]
        void set_wCharset(short nIndex, short p1);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x40)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetVariType(short nIndex);
        /// <summary>
        /// Both pointers are declared ref int, so each passes one int by reference, and a value the
        /// control writes comes back in it.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x41)]
        void AttachLongArray(ref int pDist, ref int pSrc, short wSize);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x56)]
        short get_bAFC(short nIndex);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x56)]
        void set_bAFC(short nIndex, short p1);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x57)]
        short get_bSync(short nIndex);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x58)]
        double get_dblFreqError(short nIndex);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x59)]
        double get_dblBandWidth(short nIndex);
        /// <summary>
        /// Unlike the other getters, this one takes two shorts, and no setter shares DispId 90.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(90)]
        short get_wMetricMFSK(short nIndex, short nPhase);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x5b)]
        short get_bUOS(short nIndex);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x5b)]
        void set_bUOS(short nIndex, short p1);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x5c)]
        double get_dblRxShift(short nIndex);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x5c)]
        void set_dblRxShift(short nIndex, double p1);
        /// <summary>
        /// wMode and strMode sit at different DispIds, 0x5d and 0x4e, so each one is read and
        /// written through its own pair.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x5d)]
        short get_wMode(short nIndex);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x5d)]
        void set_wMode(short nIndex, short p1);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x42)]
        short SendChar(short wChar);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x43)]
        bool CreateVaricodeList([MarshalAs(UnmanagedType.BStr)] string strName);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x5e)]
        short get_bCodeMM(short nIndex);
        /// <summary>
        /// Indexed by nLine rather than nIndex, but otherwise read and written like the other
        /// values.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x5f)]
        short get_bPTTLines(short nLine);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x5f)]
        void set_bPTTLines(short nLine, short p1);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x60)]
        short get_bOverLevel(short nIndex);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x61)]
        short get_wNotches(short nIndex);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x61)]
        void set_wNotches(short nIndex, short p1);
        /// <summary>
        /// pCoeff is one double passed by reference, and nTaps goes beside it as a plain short.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x44)]
        bool CreateCustomFilter(short nTaps, ref double pCoeff);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x45)]
        void DeleteCustomFilter();
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(70)]
        short FindNotchFreq(short wFreq);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x47)]
        void AddNotchFreq(short wFreq);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x48)]
        void DeleteNotch(short nIndex);
        /// <summary>
        /// Two ref doubles go out with two plain shorts. As with the other ref arguments, values
        /// the control writes come back in them.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x49)]
        bool CalcCustomCharacteristic(ref double pAmp, ref double pPhase, short wWidth, short wMaxFreq);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x62)]
        short get_wRxCenter(short nIndex);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x4a)]
        bool CreateCustomFilterByKW(short nType, short nTaps, double dblFC1, double dblFC2, short wDB);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x4b)]
        bool CreateCustomFilterByIDFT(short nTaps, ref double pFreqSamp, short wDB);
        /// <summary>
        /// pArray is a single int passed by reference, and wCount is a plain short.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x4c)]
        short ReadFFT(ref int pArray, short wCount);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x63)]
        short get_bCodeBAUDOT(short nIndex);
        /// <summary>
        /// -552 is the standard DISPID_ABOUTBOX, which ActiveX controls use for their About dialog.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-552)]
        void AboutBox();
    }
}
