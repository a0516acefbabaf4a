/*
 * Declares a managed wrapper whose members have no bodies: the runtime forwards each call to a
 * native COM object created from the CLSID on the class. Members are matched by dispatch ID.
 * Strings cross as BSTRs. `ref` parameters let the native side write results back into the
 * caller's variables. Every method keeps its native signature, so outcomes come back only as
 * returned values or `ref` outputs, while properties throw on a failing HRESULT. The event members
 * at the end receive notifications from the object's source interface once a handler is attached.
 */
namespace ZentaTix
{
  using System;
  using System.Runtime.CompilerServices;
  using System.Runtime.InteropServices;
  using System.Runtime.InteropServices.ComTypes;

  /// <summary>
  /// `ComImport` together with the `Guid` makes `new MapXClass()` create the native object by that
  /// CLSID instead of running managed code. The `ComSourceInterfaces` string names the outgoing
  /// event interface as a null-separated list ended by a double null; the runtime uses it to
  /// connect the event members below. The class can be cast to `_DMapX`, `MapX` or
  /// `_DMapXEvents_Event`, so member signatures and dispatch IDs here must stay in step with those
  /// interfaces.
  /// </summary>
  [System.Runtime.InteropServices.ComImport()]
  [System.Runtime.InteropServices.TypeLibType(((short)(38)))]
  [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
  [System.Runtime.InteropServices.ComSourceInterfaces("ZentaTix._DMapXEvents\0\0")]
  [System.Runtime.InteropServices.Guid("A2E2CF80-61A6-11d3-AAE2-00A0C9B465C8")]
  public class MapXClass : _DMapX, MapX, _DMapXEvents_Event
  {
    
    /// <summary>
    /// Late-bound callers and the control agree on a member only by this dispatch ID, so each
    /// number here must stay unique and unchanged. Unlike the methods below, properties carry no
    /// `PreserveSig`, so a failing HRESULT from a getter or setter surfaces as a `COMException`
    /// rather than a returned value.
    /// </summary>
    [DispId(1)]
    public virtual  extern short ZoomRate
    {
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      // The setter passes the value straight to the native property. If the control rejects a
      // value with a failing HRESULT, the assignment throws, so code that sets properties in a
      // sequence may stop partway.
      [MethodImpl(MethodImplOptions.InternalCall)]
      set;
    }
    
    /// <summary>
    /// `XCenter` and `YCenter` are separate `int` properties, so moving both takes two native
    /// calls. Nothing in these declarations applies them as one step, and the control may act on
    /// the first assignment before the second arrives.
    /// </summary>
    [DispId(2)]
    public virtual  extern int XCenter
    {
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [MethodImpl(MethodImplOptions.InternalCall)]
      set;
    }
    
    [DispId(3)]
    public virtual  extern int YCenter
    {
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [MethodImpl(MethodImplOptions.InternalCall)]
      set;
    }
    
    [DispId(4)]
    public virtual  extern short MapKind
    {
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [MethodImpl(MethodImplOptions.InternalCall)]
      set;
    }
    
    /// <summary>
    /// By default COM interop marshals `bool` as a two-byte `VARIANT_BOOL`, for properties and for
    /// the `bool` method results below. On return, any nonzero value becomes `true` and zero
    /// becomes `false`.
    /// </summary>
    [DispId(5)]
    public virtual  extern bool CenterMarker
    {
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [MethodImpl(MethodImplOptions.InternalCall)]
      set;
    }
    
    [DispId(6)]
    public virtual  extern short ToolType
    {
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [MethodImpl(MethodImplOptions.InternalCall)]
      set;
    }
    
    [DispId(7)]
    public virtual  extern bool FixFont
    {
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [MethodImpl(MethodImplOptions.InternalCall)]
      set;
    }
    
    [DispId(8)]
    public virtual  extern bool ThinLine
    {
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [MethodImpl(MethodImplOptions.InternalCall)]
      set;
    }
    
    /// <summary>
    /// -515 is the standard OLE dispatch ID for the stock `hWnd` property, and -514 and -525 below
    /// are the stock `Enabled` and `ReadyState` IDs. Containers can reach these three without
    /// reading the type library. The handle travels as a 32-bit `int`.
    /// </summary>
    [DispId(-515)]
    public virtual  extern int hWnd
    {
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [MethodImpl(MethodImplOptions.InternalCall)]
      set;
    }
    
    [DispId(-514)]
    public virtual  extern bool Enabled
    {
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [MethodImpl(MethodImplOptions.InternalCall)]
      set;
    }
    
    /// <summary>
    /// Only a getter is declared, so `ReadyState` cannot be assigned from managed code; reading it
    /// always makes a native call.
    /// </summary>
    [DispId(-525)]
    public virtual  extern int ReadyState
    {
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
    }
    
    /// <summary>
    /// PreserveSig keeps the native return value as the method result instead of turning a failed
    /// HRESULT into an exception, so callers must check the returned int or bool themselves.
    /// TypeLibFunc FHidden marks this member hidden in the type library, so it does not show in
    /// browsers but still binds by DispId.
    /// </summary>
    [DispId(9)]
    [PreserveSig()]
    [TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int OpenMap([MarshalAs(UnmanagedType.BStr)] string szFileName);
    
    /// <summary>
    /// `SetZoom` and `GetZoom` use `short`, the same width as the `ZoomRate` property. Nothing in
    /// these declarations links the method pair to that property, so treat them as separate native
    /// entry points.
    /// </summary>
    [DispId(10)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern short SetZoom(short nRatio);
    
    [DispId(11)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern short GetZoom();
    
    [DispId(12)]
    [PreserveSig()]
    [TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int GetScaleNum();
    
    [DispId(13)]
    [PreserveSig()]
    [TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int GetScaleDenom();
    
    /// <summary>
    /// The four outputs come in the order left, right, top, bottom. `GetRectLatLon` below uses
    /// left, top, right, bottom. Passing variables positionally without checking swaps right and
    /// top.
    /// </summary>
    [DispId(14)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern short GetRange(ref  int lpLeft, ref  int lpRight, ref  int lpTop, ref  int lpBottom);
    
    [DispId(15)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int GetLatitude();
    
    [DispId(16)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int GetLongitude();
    
    [DispId(17)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern short GetMapType();
    
    [DispId(18)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int GetScale();
    
    /// <summary>
    /// This method returns `void` and keeps its native signature, so a failure leaves nothing to
    /// check. Give the four `ref` variables known starting values, for example 0, so the caller can
    /// see whether the native side wrote them.
    /// </summary>
    [DispId(19)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern void GetRectLatLon(ref  int lpLeft, ref  int lpTop, ref  int lpRight, ref  int lpBottom);
    
    /// <summary>
    /// The move direction is a bare `short` code. Its accepted values are defined only by the
    /// control, and the `bool` result is the caller's only sign of whether the move happened.
    /// </summary>
    [DispId(20)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool MoveDirect(short nMoveID);
    
    /// <summary>
    /// `bShow` is an `int`, not a `bool`, so it travels as a four-byte integer. `nPosX` and `nPosY`
    /// are marshaled as VARIANTs and are optional, so a caller may omit them and let the control
    /// decide the position.
    /// </summary>
    [DispId(21)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern void ShowMarkerPoint(int bShow, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object nPosX, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object nPosY);
    
    /// <summary>
    /// The `OLE_HANDLE` alias marks the `int` result as a handle, not a count. It is carried in 32
    /// bits, like `hWnd` above.
    /// </summary>
    [DispId(22)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: ComAliasName("stdole.OLE_HANDLE")]
    public virtual  extern int GetIconHandle(int nIconID);
    
    [DispId(23)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int GetIconCount();
    
    [DispId(24)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int SetTextIconID(int nIconID);
    
    [DispId(25)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int SetLineWidth(int nWidth);
    
    /// <summary>
    /// `lpstrText` goes across as a freshly allocated BSTR for the call. A `null` string reaches
    /// the control as a null BSTR pointer, not as an empty string.
    /// </summary>
    [DispId(26)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool AddText(int nTextID, int nPosX, int nPosY, [MarshalAs(UnmanagedType.BStr)] string lpstrText);
    
    /// <summary>
    /// A `ref` BSTR parameter is marshaled both ways. The string passed in is sent as a BSTR; if
    /// the control replaces it, the returned BSTR becomes a new managed string in the caller's
    /// variable and the marshaler frees the native copy.
    /// </summary>
    [DispId(27)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool GetTextInfo(int nTextID, ref  int nLongitude, ref  int nLatitude, [MarshalAs(UnmanagedType.BStr)] ref  string strName);
    
    [DispId(28)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool CheckCustomID(int nCustomID);
    
    [DispId(29)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool DeleteCustom(int nCustomID);
    
    [DispId(30)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern void DeleteAllCustom();
    
    [DispId(31)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool SelectCustom(int nCustomID, short nStyle);
    
    [DispId(32)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool UnSelectCustom(int nCustomID);
    
    [DispId(33)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int GetTextColor();
    
    [DispId(34)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int GetTextIconID();
    
    [DispId(35)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern short GetTextLevel();
    
    [DispId(36)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern short GetTextStyle();
    
    [DispId(37)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int GetFillColor();
    
    [DispId(38)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern short GetFillStyle();
    
    [DispId(39)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern short GetLineStyle();
    
    [DispId(40)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int GetLineColor();
    
    [DispId(41)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int GetLineWidth();
    
    [DispId(42)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern short GetFillStyleCount();
    
    [DispId(43)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern short SetTextLevel(short nLevel);
    
    [DispId(44)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern short SetTextStyle(short nStyle);
    
    [DispId(45)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern short SetFillStyle(short nStyle);
    
    [DispId(46)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int SetTextColor(int nRGB);
    
    [DispId(47)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int SetFillColor(int nRGB);
    
    [DispId(48)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int SetLineColor(int nRGB);
    
    [DispId(49)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern void UnSelectAllCustom();
    
    /// <summary>
    /// `pXPos` and `pYPos` reach the native side as pointers to `int`, not as marshaled arrays.
    /// Nothing on the managed side ties `nCount` to how many values lie behind those pointers, so
    /// the caller must keep the count and the storage consistent.
    /// </summary>
    [DispId(50)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool AddPolyLine(int nCustomID, ref  int pXPos, ref  int pYPos, int nCount);
    
    [DispId(51)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool DrawRoute(int nCustom, int FromXPos, int FromYPos, int ToXPos, int ToYPos);
    
    [DispId(52)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int GetPolyCount(int nCustomID);
    
    /// <summary>
    /// Output comes through two `int` pointers and no count argument. `GetPolyCount` above takes
    /// the same custom ID and returns an `int`.
    /// </summary>
    [DispId(53)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool GetPolyLatLon(int nCustomID, ref  int pPosX, ref  int pPosY);
    
    [DispId(54)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool SetPosition(int nPosX, int nPosY);
    
    [DispId(55)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int SetScale(int nNewScale);
    
    [DispId(56)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern short SetMapType(short nNewMapType);
    
    [DispId(57)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool MapExistCheck(int nPosX, int nPosY, short nMapType);
    
    [DispId(58)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern short SetLineStyle(short nStyle);
    
    [DispId(59)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern short GetCustomType(int CustomID);
    
    /// <summary>
    /// Distances come back as `double`, while every coordinate in this class is passed as `int`.
    /// </summary>
    [DispId(60)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern double GetPolyDistance(int nCustomID);
    
    [DispId(61)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern void Update();
    
    /// <summary>
    /// A `void` method whose only output is the `ref` string. Give the variable an initial value so
    /// an untouched result can be told apart from one the control wrote.
    /// </summary>
    [DispId(62)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern void GetMapXPath([MarshalAs(UnmanagedType.BStr)] ref  string strPath);
    
    /// <summary>
    /// The arguments are longitude first, then latitude, for each end: `FromLon`, `FromLat`,
    /// `ToLon`, `ToLat`. This is the reverse of how some callers name a point, so pass them
    /// positionally with care.
    /// </summary>
    [DispId(63)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern double GetDistance(int FromLon, int FromLat, int ToLon, int ToLat);
    
    [DispId(64)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int SetParam(int msg, int param);
    
    /// <summary>
    /// `ExpVecMapExecute` takes no arguments and `ExpVecMapAddPos` takes no path. Any link between
    /// these three calls must therefore be held inside the native object, which makes their order
    /// matter: the state set up here is what the later calls act on.
    /// </summary>
    [DispId(65)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool ExpVecMapInit([MarshalAs(UnmanagedType.BStr)] string strExportPath, short nMapType, [MarshalAs(UnmanagedType.BStr)] string strExt);
    
    [DispId(66)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int ExpVecMapAddPos(int lngLongitude, int lngLatitude);
    
    [DispId(67)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int ExpVecMapExecute();
    
    [DispId(68)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool GetCustomPos(int nCustomID, ref  int nPosX, ref  int nPosY);
    
    [DispId(69)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool SetCustomPos(int nCustomID, int nPosX, int nPosY);
    
    [DispId(70)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool GetCustomLabel(int nCustomID, [MarshalAs(UnmanagedType.BStr)] ref  string strLabel);
    
    [DispId(71)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool SetCustomLabel(int nCustomID, [MarshalAs(UnmanagedType.BStr)] string strLabel);
    
    [DispId(72)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool GetCustomKana(int nCustomID, [MarshalAs(UnmanagedType.BStr)] ref  string strKana);
    
    [DispId(73)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool SetCustomKana(int nCustomID, [MarshalAs(UnmanagedType.BStr)] string strKana);
    
    /// <summary>
    /// The four `SetCustomSub*` setters share the leading custom ID, sub-index, type, subtype and
    /// title, and differ only in the value carried: a BSTR string here, one `int`, two `int`s, or
    /// BSTR data. Each returns an `int` from the control.
    /// </summary>
    [DispId(74)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int SetCustomSubText(int nCustomID, int nSubIndex, short nType, short nSubType, [MarshalAs(UnmanagedType.BStr)] string strTitle, [MarshalAs(UnmanagedType.BStr)] string strValue);
    
    [DispId(75)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool DeleteCustomSub(int nCustomID, int nSubIndex);
    
    /// <summary>
    /// `GetCustomCount` and `GetCustomIdFromIndex` allow walking all custom objects by position and
    /// turning each index into an ID that the ID-based methods accept. The index range is set by
    /// the control.
    /// </summary>
    [DispId(76)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int GetCustomCount();
    
    [DispId(77)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int GetCustomIdFromIndex(int nIndex);
    
    [DispId(78)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int GetCustomSubCount(int nCustomID);
    
    [DispId(79)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int SetCustomSubLong(int nCustomID, int nSubIndex, short nType, short nSubType, [MarshalAs(UnmanagedType.BStr)] string strTitle, int nValue);
    
    [DispId(80)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int SetCustomSubPoint(int nCustomID, int nSubIndex, short nType, short nSubType, [MarshalAs(UnmanagedType.BStr)] string strTitle, int nValue1, int nValue2);
    
    [DispId(81)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int SetCustomSubData(int nCustomID, int nSubIndex, short nType, short nSubType, [MarshalAs(UnmanagedType.BStr)] string strTitle, [MarshalAs(UnmanagedType.BStr)] string strData);
    
    [DispId(82)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int GetCustomFormat(int nCustomID, int nType);
    
    [DispId(83)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int SetCustomFormat(int nCustomID, int nType, int nValue);
    
    [DispId(84)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool GetMdiGroup([MarshalAs(UnmanagedType.BStr)] ref  string strMdiPath, [MarshalAs(UnmanagedType.BStr)] ref  string strMdiGroup);
    
    [DispId(85)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool ExportRcm([MarshalAs(UnmanagedType.BStr)] string strRcmFileName, int nVerType, short nExpType);
    
    [DispId(86)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool ExportRcx([MarshalAs(UnmanagedType.BStr)] string strRcxFileName, int nVerType, short nExpType, [MarshalAs(UnmanagedType.BStr)] string strPassword);
    
    [DispId(87)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern void SetMdiPath([MarshalAs(UnmanagedType.BStr)] string strMdiPath);
    
    [DispId(88)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern short GetMdiGroupCount();
    
    [DispId(89)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool GetMdiGroupName(short nIndex, [MarshalAs(UnmanagedType.BStr)] ref  string strMdiGroup);
    
    [DispId(90)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool SetMdiGroup([MarshalAs(UnmanagedType.BStr)] string strMdiGroup);
    
    [DispId(91)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool ShowMeshInit([MarshalAs(UnmanagedType.BStr)] string strMapFolder);
    
    [DispId(92)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern short ShowMesh(short nMapType, int nRGB);
    
    [DispId(93)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool ExpVecMapDelete([MarshalAs(UnmanagedType.BStr)] string strExportPath, short nMapType);
    
    [DispId(94)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern short GetCustomSubType(int nCustomID, int nSubIndex);
    
    /// <summary>
    /// The `GetCustomSub*` getters mirror the setters above. The type, subtype and title come back
    /// through `ref` arguments, followed by the value in the shape each variant carries. The `bool`
    /// result tells whether the control filled them.
    /// </summary>
    [DispId(95)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool GetCustomSubText(int nCustomID, int nSubIndex, ref  short nType, ref  short nSubType, [MarshalAs(UnmanagedType.BStr)] ref  string strTitle, [MarshalAs(UnmanagedType.BStr)] ref  string strValue);
    
    [DispId(96)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool GetCustomSubLong(int nCustomID, int nSubIndex, ref  short nType, ref  short nSubType, [MarshalAs(UnmanagedType.BStr)] ref  string strTitle, ref  int nValue);
    
    [DispId(97)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool GetCustomSubPoint(int nCustomID, int nSubIndex, ref  short nType, ref  short nSubType, [MarshalAs(UnmanagedType.BStr)] ref  string strTitle, ref  int nValue1, ref  int nValue2);
    
    [DispId(98)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool GetCustomSubData(int nCustomID, int nSubIndex, ref  short nType, ref  short nSubType, [MarshalAs(UnmanagedType.BStr)] ref  string strTitle, [MarshalAs(UnmanagedType.BStr)] ref  string strData);
    
    [DispId(99)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool IsCustomSelected(int nCustomID);
    
    /// <summary>
    /// `ImportRcm` and `ImportRcx` return an `int` and take a starting ID, so imported objects
    /// receive IDs chosen relative to `lngStartId`. That relationship is defined by the control.
    /// </summary>
    [DispId(100)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int ImportRcm([MarshalAs(UnmanagedType.BStr)] string strRcmFileName, int lngStartId);
    
    [DispId(101)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int ImportRcx([MarshalAs(UnmanagedType.BStr)] string strRcxFileName, int lngStartId, [MarshalAs(UnmanagedType.BStr)] string strPassword);
    
    /// <summary>
    /// The drawing entry points differ in how `hdc` crosses: `DrawDCMain` and `DrawDCEx_` pass it
    /// by reference as a pointer, while `DrawDCExEx_` and `DrawDC` pass the value itself. Swapping
    /// one call for another needs the argument form changed to match.
    /// </summary>
    [DispId(102)]
    [PreserveSig()]
    [TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern void DrawDCMain([ComAliasName("stdole.OLE_HANDLE")] ref  int hdc, int l, int t, int r, int b);
    
    [DispId(103)]
    [PreserveSig()]
    [TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern void DrawDCEx_(ref  int hdc, int l, int t, int r, int b);
    
    [DispId(104)]
    [PreserveSig()]
    [TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern void DrawDCExEx_(int hdc, int l, int t, int r, int b);
    
    /// <summary>
    /// Besides drawing into the given device context rectangle, `DrawDC` writes four `int`s back
    /// through `lpLeft`, `lpTop`, `lpRight` and `lpBottom`. It returns nothing, so those outputs
    /// are the only result.
    /// </summary>
    [DispId(105)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern void DrawDC(int hdc, int l, int t, int r, int b, ref  int lpLeft, ref  int lpTop, ref  int lpRight, ref  int lpBottom);

    [DispId(106)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool SetContextMenu(int lngMenuId, [MarshalAs(UnmanagedType.BStr)] string strMenuTitle, int lngStatus, int lngExt);
    
    /// <summary>
    /// The position and size are `int`s, while the rotation is a `double`. This is the only angle
    /// parameter in the class.
    /// </summary>
    [DispId(107)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool AddOval(int lngId, int lngLon, int lngLat, int lngWidth, int lngHeight, double sngRadian);
    
    [DispId(108)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool LoadCustomTemplate([MarshalAs(UnmanagedType.BStr)] string strTemplateFile, int lngExt);
    
    [DispId(109)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool SaveCustomTemplate([MarshalAs(UnmanagedType.BStr)] string strTemplateFile, int lngExt);
    
    /// <summary>
    /// Each class entry carries its own ID and a parent ID, so entries form a tree. `GetClass`
    /// reads the name and parent back through `ref` arguments, and `SetClass` rewrites both.
    /// </summary>
    [DispId(110)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool AddClass(int lngFolderId, [MarshalAs(UnmanagedType.BStr)] string strFolderName, int lngParentId);
    
    [DispId(111)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool GetClass(int lngFolderId, [MarshalAs(UnmanagedType.BStr)] ref  string strFolderName, ref  int lngParentId);
    
    [DispId(112)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int GetClassCount();
    
    [DispId(113)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int GetClassIdFromIndex(int lngIndex);
    
    [DispId(114)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool DeleteClass(int lngFolderId, int lngExt);
    
    [DispId(115)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool SetClass(int lngFolderId, [MarshalAs(UnmanagedType.BStr)] string strFolderName, int lngParentId);
    
    [DispId(116)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool SetCustomClass(int lngCustomId, int lngFolderId);
    
    [DispId(117)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool GetCustomClass(int lngCustomId, ref  int lngFolderId);
    
    [DispId(118)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern int SetDefClass(int lngFolderId);
    
    [DispId(119)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool GetCustomSubDataExt(int nCustomID, int nSubIndex, [MarshalAs(UnmanagedType.BStr)] ref  string strExt);
    
    [DispId(120)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern void DeleteAllClass(int lngExt);
    
    [DispId(121)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool CheckClassID(int nClassID);
    
    [DispId(122)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool GetCustomLabelOffset(int nCustomID, ref  int nOffsetX, ref  int nOffsetY);
    
    [DispId(123)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool SetCustomLabelOffset(int nCustomID, int nOffsetX, int nOffsetY);
    
    [DispId(124)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern bool MapExistCheckScale(int nPosX, int nPosY, int nScale);
    
    /// <summary>
    /// -552 is the standard OLE dispatch ID for a control's About box, so containers can invoke it
    /// without the type library.
    /// </summary>
    [DispId(-552)]
    [PreserveSig()]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual  extern void AboutBox();

    /// <summary>
    /// Each event is `extern`. Adding the first handler makes the runtime connect a sink to the
    /// control's source interface named on the class, and removing handlers disconnects it.
    /// Handlers run when the native object fires the matching notification.
    /// </summary>
    public virtual  extern event _DMapXEvents_MapLButtonDownEventHandler MapLButtonDown;
    public virtual  extern event _DMapXEvents_MapLButtonUpEventHandler MapLButtonUp;
    public virtual  extern event _DMapXEvents_MapMouseMoveEventHandler MapMouseMove;
    public virtual  extern event _DMapXEvents_MapLButtonDblClkEventHandler MapLButtonDblClk;
    public virtual  extern event _DMapXEvents_MapTypeChangeEventHandler MapTypeChange;
    public virtual  extern event _DMapXEvents_MapZoomRateChangeEventHandler MapZoomRateChange;
    public virtual  extern event _DMapXEvents_CustomObjMouseHitEventHandler CustomObjMouseHit;
    public virtual  extern event _DMapXEvents_CustomObjMouseClickEventHandler CustomObjMouseClick;
    public virtual  extern event _DMapXEvents_MapMoveEventHandler MapMove;
    public virtual  extern event _DMapXEvents_CustomObjOutClickEventHandler CustomObjOutClick;
    public virtual  extern event _DMapXEvents_MapUpdateEventHandler MapUpdate;
    public virtual  extern event _DMapXEvents_ReadyStateChangeEventHandler ReadyStateChange;
    public virtual  extern event _DMapXEvents_KeyPressEventHandler KeyPress;
    public virtual  extern event _DMapXEvents_KeyDownEventHandler KeyDown;
    public virtual  extern event _DMapXEvents_KeyUpEventHandler KeyUp;
    public virtual  extern event _DMapXEvents_MouseDownEventHandler MouseDown;
    public virtual  extern event _DMapXEvents_MouseMoveEventHandler MouseMove;
    public virtual  extern event _DMapXEvents_MouseUpEventHandler MouseUp;
    public virtual  extern event _DMapXEvents_ClickEventHandler Click;
    public virtual  extern event _DMapXEvents_ContextMenuClickEventHandler ContextMenuClick;
    /// <summary>
    /// `MapMouseMoveEx` is a separate event from `MapMouseMove` and `MouseMove` above, with its own
    /// delegate type, so a handler on one does not receive the others.
    /// </summary>
    public virtual  extern event _DMapXEvents_MapMouseMoveExEventHandler MapMouseMoveEx;
  }
}
