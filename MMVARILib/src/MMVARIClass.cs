/*
 * Declares the managed side of two registered COM controls and the integer enums used with them,
 * so .NET code can create the controls and call them through the runtime. Neither class has a
 * body: every method and event is extern, and the runtime forwards each call to the COM object
 * behind it. Indexed properties appear as get_/set_ method pairs that share a DispId, because C#
 * cannot declare an indexed property itself. Events reach managed handlers through the source
 * interface named in each class's ComSourceInterfaces attribute.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MMVARILib
{

	/// <summary>
	/// Using new on this ComImport class creates the COM object registered under this Guid, and the
	/// call throws a COMException if no such class is registered. ClassInterfaceType.None means no
	/// class interface is generated, so callers reach members only through the implemented
	/// interfaces. The FControl flag marks the type library entry as a control. Every member is
	/// virtual and extern so it can satisfy those interfaces while the runtime supplies the body.
	/// </summary>
	[Guid("9C0D49DD-5C05-456D-916B-98C4CF63172F")]
	[ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl), ComSourceInterfaces("MMVARILib._DMMVARIEvents\0\0")]
	public class MMVARIClass : _DMMVARI, MMVARI, _DMMVARIEvents_Event
	{
		
		/// <summary>
		/// Each get_/set_ pair with SpecialName and one DispId forms a single indexed property,
		/// with nIndex as its index. The BStr return is a COM string that the marshaler copies into
		/// a managed string and then frees.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(0x4e)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string get_strMode(short nIndex);
		/// <summary>
		/// The setter must keep the same DispId as its getter, 0x4e here, because a dispatch caller
		/// names the property by that id alone. The new value arrives as p1.
		/// </summary>
		[SpecialName, DispId(0x4e), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void set_strMode(short nIndex, [MarshalAs(UnmanagedType.BStr)] string p1);
		[SpecialName, DispId(0x4f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern double get_dblSpeed(short nIndex);
		[SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x4f)]
		public virtual extern void set_dblSpeed(short nIndex, double p1);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(80), SpecialName]
		public virtual extern short get_wRxCarrier(short nIndex);
		[DispId(80), SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void set_wRxCarrier(short nIndex, short p1);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x51), SpecialName]
		public virtual extern short get_bRxEnabled(short nIndex);
		[DispId(0x51), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
		public virtual extern void set_bRxEnabled(short nIndex, short p1);
		[SpecialName, DispId(0x52), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern short get_wSQLevel(short nIndex);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName, DispId(0x52)]
		public virtual extern void set_wSQLevel(short nIndex, short p1);
		/// <summary>
		/// This is a plain method without SpecialName, so it is exposed as an ordinary call rather
		/// than a property accessor.
		/// </summary>
		[DispId(0x38), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void SendTone();
		/// <summary>
		/// Only a getter is declared for this DispId, so this property can be read but not set
		/// through this class. The same holds for wSN, bSync, dblFreqError, dblBandWidth,
		/// wMetricMFSK, bCodeMM, bOverLevel, wRxCenter and bCodeBAUDOT.
		/// </summary>
		[SpecialName, DispId(0x53), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern short get_bSQ(short nIndex);
		[SpecialName, DispId(0x54), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern short get_wSN(short nIndex);
		/// <summary>
		/// In COM interop a bool return is marshaled by default as a VARIANT_BOOL, where zero maps
		/// to false and any other value maps to true.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x39)]
		public virtual extern bool PlayBack(short wSec);
		[DispId(0x3a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void SetTX(short wCmd);
		/// <summary>
		/// The text is passed as a BSTR; the short result comes back unchanged from the COM side.
		/// </summary>
		[DispId(0x3b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern short SendText([MarshalAs(UnmanagedType.BStr)] string strText);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(60)]
		public virtual extern short SendCWID([MarshalAs(UnmanagedType.BStr)] string strText);
		/// <summary>
		/// The marshaler copies the returned BSTR into a managed string and then frees it.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x3d)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetSendText();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x3e)]
		public virtual extern void AdjustClock(short wWidth);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x3f)]
		public virtual extern void SetClockAdjust(short wTone, double dblSampleFreq);
		[SpecialName, DispId(0x55), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern short get_wCharset(short nIndex);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x55), SpecialName]
		public virtual extern void set_wCharset(short nIndex, short p1);
		[DispId(0x40), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetVariType(short nIndex);
		/// <summary>
		/// Each ref int passes the address of a single int; how many values the COM side reads or
		/// writes, and how wSize relates to them, is decided on the COM side.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x41)]
		public virtual extern void AttachLongArray(ref int pDist, ref int pSrc, short wSize);
		[SpecialName, DispId(0x56), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern short get_bAFC(short nIndex);
		[SpecialName, DispId(0x56), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void set_bAFC(short nIndex, short p1);
		[DispId(0x57), SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern short get_bSync(short nIndex);
		[DispId(0x58), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
		public virtual extern double get_dblFreqError(short nIndex);
		[SpecialName, DispId(0x59), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern double get_dblBandWidth(short nIndex);
		/// <summary>
		/// This property takes two indices, so its getter has two parameters and both must be given
		/// on each read.
		/// </summary>
		[DispId(90), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
		public virtual extern short get_wMetricMFSK(short nIndex, short nPhase);
		[DispId(0x5b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
		public virtual extern short get_bUOS(short nIndex);
		[SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x5b)]
		public virtual extern void set_bUOS(short nIndex, short p1);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x5c), SpecialName]
		public virtual extern double get_dblRxShift(short nIndex);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName, DispId(0x5c)]
		public virtual extern void set_dblRxShift(short nIndex, double p1);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName, DispId(0x5d)]
		public virtual extern short get_wMode(short nIndex);
		[SpecialName, DispId(0x5d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void set_wMode(short nIndex, short p1);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x42)]
		public virtual extern short SendChar(short wChar);
		[DispId(0x43), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool CreateVaricodeList([MarshalAs(UnmanagedType.BStr)] string strName);
		[DispId(0x5e), SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern short get_bCodeMM(short nIndex);
		/// <summary>
		/// This property is indexed by nLine instead of nIndex; its setter shares DispId 0x5f.
		/// </summary>
		[SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x5f)]
		public virtual extern short get_bPTTLines(short nLine);
		[SpecialName, DispId(0x5f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void set_bPTTLines(short nLine, short p1);
		[DispId(0x60), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
		public virtual extern short get_bOverLevel(short nIndex);
		[DispId(0x61), SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern short get_wNotches(short nIndex);
		[DispId(0x61), SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void set_wNotches(short nIndex, short p1);
		/// <summary>
		/// The ref double passes the address of a single double; nTaps travels alongside it as a
		/// separate value.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x44)]
		public virtual extern bool CreateCustomFilter(short nTaps, ref double pCoeff);
		[DispId(0x45), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void DeleteCustomFilter();
		[DispId(70), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern short FindNotchFreq(short wFreq);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x47)]
		public virtual extern void AddNotchFreq(short wFreq);
		[DispId(0x48), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void DeleteNotch(short nIndex);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x49)]
		public virtual extern bool CalcCustomCharacteristic(ref double pAmp, ref double pPhase, short wWidth, short wMaxFreq);
		[SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x62)]
		public virtual extern short get_wRxCenter(short nIndex);
		[DispId(0x4a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool CreateCustomFilterByKW(short nType, short nTaps, double dblFC1, double dblFC2, short wDB);
		[DispId(0x4b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool CreateCustomFilterByIDFT(short nTaps, ref double pFreqSamp, short wDB);
		[DispId(0x4c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern short ReadFFT(ref int pArray, short wCount);
		[SpecialName, DispId(0x63), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern short get_bCodeBAUDOT(short nIndex);
		/// <summary>
		/// The negative DispId is used as it stands; as with every member, the call is dispatched
		/// by this id.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-552)]
		public virtual extern void AboutBox();
		/// <summary>
		/// These extern events are wired through the _DMMVARIEvents source interface. Adding a
		/// handler connects to the COM object's event source, and removing the last one disconnects
		/// it.
		/// </summary>
		public virtual extern event _DMMVARIEvents_OnDrawWaveEventHandler OnDrawWave;
		public virtual extern event _DMMVARIEvents_OnDrawFFTEventHandler OnDrawFFT;
		public virtual extern event _DMMVARIEvents_OnGetTxCharEventHandler OnGetTxChar;
		public virtual extern event _DMMVARIEvents_OnPTTEventHandler OnPTT;
		public virtual extern event _DMMVARIEvents_OnTxStateEventHandler OnTxState;
		public virtual extern event _DMMVARIEvents_OnPlayBackEventHandler OnPlayBack;
		public virtual extern event _DMMVARIEvents_OnSpeedEventHandler OnSpeed;
		public virtual extern event _DMMVARIEvents_OnClockAdjustEventHandler OnClockAdjust;
		public virtual extern event _DMMVARIEvents_OnTimingEventHandler OnTiming;
		public virtual extern event _DMMVARIEvents_OnTxCarrierEventHandler OnTxCarrier;
		public virtual extern event _DMMVARIEvents_OnRxCarrierEventHandler OnRxCarrier;
		public virtual extern event _DMMVARIEvents_OnNETEventHandler OnNET;
		public virtual extern event _DMMVARIEvents_OnModeEventHandler OnMode;
		public virtual extern event _DMMVARIEvents_OnRxCharEventHandler OnRxChar;
		public virtual extern event _DMMVARIEvents_OnErrorEventHandler OnError;
	}
	/// <summary>
	/// No member has an explicit value, so they number from zero in order, giving collectNONE 0,
	/// collectSYNC 1 and collectWAVE 2. Inserting or reordering members would change the integers
	/// exchanged with COM code.
	/// </summary>
	public enum MMVX_COLLECTTYPE
	{
		collectNONE,
		collectSYNC,
		collectWAVE
	}

	/// <summary>
	/// Numbered implicitly from zero, so errorNONE is 0 and errorComOpen is 4.
	/// </summary>
	public enum MMVX_ERRORCODE
	{
		errorNONE,
		errorLostRX,
		errorLostTX,
		errorSoundOpen,
		errorComOpen
	}

	/// <summary>
	/// Implicit values run from 0 for pttlineRTS to 2 for pttlineTXD.
	/// </summary>
	public enum MMVX_PTTLINES
	{
		pttlineRTS,
		pttlineDTR,
		pttlineTXD
	}

	/// <summary>
	/// Implicit values run from 0 for cmdtxRX to 4 for cmdtxTONE, so order is significant.
	/// </summary>
	public enum MMVX_TXCMD
	{
		cmdtxRX,
		cmdtxTX,
		cmdtxREQRX,
		cmdtxCW,
		cmdtxTONE
	}

	/// <summary>
	/// Implicit values run from 0 for txstateRX to 4 for txstateTONE.
	/// </summary>
	public enum MMVX_TXSTATE
	{
		txstateRX,
		txstateTX,
		txstateREQRX,
		txstateWAIT,
		txstateTONE
	}

	/// <summary>
	/// Implicit values run from 0 for viewtypeFFT to 4 for viewtypeSMALLWATER.
	/// </summary>
	public enum MMVX_VIEWTYPE
	{
		viewtypeFFT,
		viewtypeWATER,
		viewtypeWAVE,
		viewtypeFREQERR,
		viewtypeSMALLWATER
	}

	/// <summary>
	/// A second creatable control, built on the same pattern of a ComImport class with no class
	/// interface and extern members. Its events come through the _DXMMVLvlEvents source interface
	/// named in the attribute.
	/// </summary>
	[Guid("438EF93A-939D-4B6B-93A7-DF09049B8514")]
	[ComImport, ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("MMVARILib._DXMMVLvlEvents\0\0"), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
	public class XMMVLvlClass : _DXMMVLvl, XMMVLvl, _DXMMVLvlEvents_Event
	{
		
		[DispId(10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void Clear();
		/// <summary>
		/// The dwHandle parameter is passed to COM as a 32-bit int.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(11)]
		public virtual extern void Draw(int dwHandle, short nIndex);
		/// <summary>
		/// All three arguments are passed to the COM side as 16-bit values.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(12)]
		public virtual extern void DrawCustom(short wSig, short wSq, short fOver);
		/// <summary>
		/// Mouse events for the left and right buttons; handlers connect through the
		/// _DXMMVLvlEvents source interface.
		/// </summary>
		public virtual extern event _DXMMVLvlEvents_OnLMouseDownEventHandler OnLMouseDown;
		public virtual extern event _DXMMVLvlEvents_OnLMouseUpEventHandler OnLMouseUp;
		public virtual extern event _DXMMVLvlEvents_OnLMouseMoveEventHandler OnLMouseMove;
		public virtual extern event _DXMMVLvlEvents_OnRMouseDownEventHandler OnRMouseDown;
		public virtual extern event _DXMMVLvlEvents_OnRMouseUpEventHandler OnRMouseUp;
		public virtual extern event _DXMMVLvlEvents_OnRMouseMoveEventHandler OnRMouseMove;
	}
}
