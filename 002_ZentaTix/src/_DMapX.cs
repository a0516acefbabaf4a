/*
 * Declares a dispatch-only COM interface, identified by the GUID below, so that managed code can
 * drive a COM object that exposes the standard control members for window handle, Enabled,
 * ReadyState and AboutBox. The runtime routes each property access and method call through
 * IDispatch::Invoke with the member's DispId. It converts arguments and results to and from
 * VARIANTs according to the declared types and MarshalAs attributes. All state lives inside the
 * COM object: the properties and the methods read and change that one object, and many methods
 * address items by an integer ID passed as their first argument. Results come back either as the
 * return value or through ref parameters that the object writes before the call returns.
 */
namespace ZentaTix {
    
    
    /// <summary>
    /// Declared as a pure IDispatch interface. Every call binds by the DispId on each member, not
    /// by its position here, so members can be reordered, but a DispId must never be renumbered.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.GuidAttribute("A2E2CF7E-61A6-11D3-AAE2-00A0C9B465C8")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DMapX {
        
        /// <summary>
        /// DispId 1. A read goes to Invoke as a property get and an assignment as a property put
        /// under the same id. The value travels as a 16-bit VT_I2, so it is limited to -32768
        /// through 32767.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        short ZoomRate { get; set; }
        
        /// <summary>
        /// DispId 2, carried as a 32-bit VT_I4. Writing and then reading it makes two separate
        /// Invoke calls, so the value read back is whatever the object holds at that moment, not a
        /// managed copy of what was written.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        int XCenter { get; set; }
        
        /// <summary>
        /// DispId 3, the same 32-bit shape as XCenter. Setting both is two separate round trips, so
        /// if XCenter is assigned first, the object sees the new XCenter while YCenter still has
        /// its old value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        int YCenter { get; set; }
        
        /// <summary>
        /// DispId 4, a 16-bit value. A managed int must be cast to short before it can be assigned,
        /// and an unchecked cast of 40000 wraps to -25536 rather than failing.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        short MapKind { get; set; }
        
        /// <summary>
        /// DispId 5. The bool is exchanged as a VARIANT_BOOL: true travels as -1 and false as 0,
        /// and any nonzero value the object returns reads as true.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        bool CenterMarker { get; set; }
        
        /// <summary>
        /// DispId 6, another 16-bit property with both accessors. Assigning it from managed code
        /// goes out as a property put whose only argument is the new value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        short ToolType { get; set; }
        
        /// <summary>
        /// DispId 7, a two-state value held by the object and exchanged as a VARIANT_BOOL, like
        /// CenterMarker and ThinLine.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        bool FixFont { get; set; }
        
        /// <summary>
        /// DispId 8, the last of the positively numbered properties. The method DispIds continue in
        /// sequence from 9 without gaps up to 124.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        bool ThinLine { get; set; }
        
        /// <summary>
        /// -515 is the standard OLE DispId for the stock window-handle property, so a container
        /// that asks for that id reaches this member. The handle is declared here as a 32-bit int.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-515)]
        int hWnd { get; set; }
        
        /// <summary>
        /// -514 is the standard OLE DispId for the stock Enabled property. It is exchanged as a
        /// VARIANT_BOOL, like the flag properties above.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-514)]
        bool Enabled { get; set; }
        
        /// <summary>
        /// -525 is the standard OLE DispId for the stock ReadyState property. Only a getter is
        /// declared, so managed code cannot assign it through this interface. The standard
        /// ready-state values run from 0 for uninitialized to 4 for complete.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-525)]
        int ReadyState { get; }
        
        /// <summary>
        /// FHidden on a member is the type library's hidden flag. It keeps the member out of object
        /// browsers but does not block calls. PreserveSig hands the raw return value back to the
        /// caller, so success or failure must be read from that value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int OpenMap([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string szFileName);
        
        /// <summary>
        /// DispId 10. Both nRatio and the result are 16-bit. The result is whatever the object
        /// places in the return VARIANT, so a caller checking the outcome tests that value or reads
        /// GetZoom or ZoomRate afterwards.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        short SetZoom(short nRatio);
        
        /// <summary>
        /// DispId 11, with no arguments. It returns a short, the same width as SetZoom's argument
        /// and the ZoomRate property, so values move between the three without a cast.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        short GetZoom();
        
        /// <summary>
        /// DispId 12, marked hidden like OpenMap. It and GetScaleDenom at 13 each return one int,
        /// so reading both takes two Invoke round trips, and the object may change in between.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int GetScaleNum();
        
        /// <summary>
        /// DispId 13, hidden, with the same argument-less int shape as GetScaleNum. A caller
        /// combining the two results is working with values from two separate calls.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int GetScaleDenom();
        
        /// <summary>
        /// DispId 14. The four ints are passed by reference, so the caller must initialize them and
        /// reads what the object wrote once the call returns; the short return value is separate
        /// from those outputs. The order here is left, right, top, bottom, unlike GetRectLatLon's
        /// left, top, right, bottom.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        short GetRange(ref int lpLeft, ref int lpRight, ref int lpTop, ref int lpBottom);
        
        /// <summary>
        /// DispId 15. It takes no arguments and returns a single int, read fresh from the object on
        /// each call, so pairing it with GetLongitude takes two calls.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int GetLatitude();
        
        /// <summary>
        /// DispId 16, the same argument-less int shape as GetLatitude at 15. Values read by the two
        /// calls come from two separate moments in the object's state.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int GetLongitude();
        
        /// <summary>
        /// DispId 17. It returns a short, the same width as SetMapType's argument at 56, as the
        /// nMapType parameters elsewhere, and as the MapKind property.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        short GetMapType();
        
        /// <summary>
        /// DispId 18. It returns an int, the same width as SetScale's argument at 55 and
        /// MapExistCheckScale's nScale at 124.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int GetScale();
        
        /// <summary>
        /// DispId 19. It returns nothing, so the four by-reference ints are its only output, in the
        /// order left, top, right, bottom. A variable initialized to 0 still reads 0 afterwards if
        /// the object leaves that slot unwritten.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void GetRectLatLon(ref int lpLeft, ref int lpTop, ref int lpRight, ref int lpBottom);
        
        /// <summary>
        /// DispId 20. It takes a 16-bit nMoveID, so an int must be cast down, and it returns the
        /// object's answer converted from VARIANT_BOOL to bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool MoveDirect(short nMoveID);
        
        /// <summary>
        /// DispId 21. bShow is a plain int, while nPosX and nPosY are objects marshaled as VARIANTs
        /// and marked optional. A C# caller may leave both out, in which case they are sent as
        /// missing arguments, or pass any value a VARIANT can hold, such as a boxed int.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void ShowMarkerPoint(int bShow, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.Optional()] object nPosX, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.Optional()] object nPosY);
        
        /// <summary>
        /// DispId 22. The return value carries the stdole OLE_HANDLE alias, so the int it yields is
        /// a handle value rather than a count. It is declared 32 bits wide, like hWnd.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_HANDLE")]
        int GetIconHandle(int nIconID);
        
        /// <summary>
        /// DispId 23, an argument-less int result. Like the other count members, it is read by its
        /// own call, so a loop that uses it as a bound sees the count as it stood at that call
        /// only.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int GetIconCount();
        
        /// <summary>
        /// DispId 24. It takes and returns an int, and GetTextIconID at 34 reads back a value of
        /// the same width.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int SetTextIconID(int nIconID);
        
        /// <summary>
        /// DispId 25. It takes an int and returns an int, matching GetLineWidth at 41. The result
        /// comes from the return VARIANT, not from an out parameter.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int SetLineWidth(int nWidth);
        
        /// <summary>
        /// DispId 26. nTextID and the two positions go as 32-bit ints, and lpstrText is marshaled
        /// as a BSTR allocated for the call. The bool result carries the object's answer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool AddText(int nTextID, int nPosX, int nPosY, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string lpstrText);
        
        /// <summary>
        /// DispId 27. nTextID goes in by value; the two ints and strName come back by reference.
        /// strName is replaced by a new managed string built from the BSTR the object leaves there.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool GetTextInfo(int nTextID, ref int nLongitude, ref int nLatitude, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string strName);
        
        /// <summary>
        /// DispId 28. It takes only an id and returns bool. Each call is a separate Invoke, so its
        /// answer reflects the object's state only at the moment of that call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool CheckCustomID(int nCustomID);
        
        /// <summary>
        /// DispId 29. It takes the same 32-bit id that CheckCustomID, SelectCustom and the other
        /// Custom members take, and returns the object's answer as bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool DeleteCustom(int nCustomID);
        
        /// <summary>
        /// DispId 30. It takes no arguments and returns nothing, so this declaration gives the
        /// caller no result to test afterwards.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void DeleteAllCustom();
        
        /// <summary>
        /// DispId 31. nStyle is 16-bit, unlike the 32-bit id before it, so a style held in an int
        /// needs a cast. An unchecked cast wraps anything outside -32768 through 32767.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool SelectCustom(int nCustomID, short nStyle);
        
        /// <summary>
        /// DispId 32, the same id-in, bool-out shape as SelectCustom but without the style.
        /// IsCustomSelected at 99 takes the same id.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(32)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool UnSelectCustom(int nCustomID);
        
        /// <summary>
        /// DispId 33. It returns an int, the same width as the nRGB argument of SetTextColor at 46.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(33)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int GetTextColor();
        
        /// <summary>
        /// DispId 34. It returns an int and takes no arguments; SetTextIconID at 24 takes a value
        /// of this width.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(34)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int GetTextIconID();
        
        /// <summary>
        /// DispId 35. It returns a short, matching SetTextLevel at 43, which both takes and returns
        /// a short.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(35)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        short GetTextLevel();
        
        /// <summary>
        /// DispId 36. It returns a short, the width SetTextStyle at 44 takes and returns.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(36)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        short GetTextStyle();
        
        /// <summary>
        /// DispId 37. It returns an int, the width of SetFillColor's nRGB at 47.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(37)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int GetFillColor();
        
        /// <summary>
        /// DispId 38. It returns a short; GetFillStyleCount at 42 and SetFillStyle at 45 use the
        /// same 16-bit width.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(38)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        short GetFillStyle();
        
        /// <summary>
        /// DispId 39. It returns a short, paired by width with SetLineStyle at 58, which sits apart
        /// from the other style setters in the DispId sequence.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(39)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        short GetLineStyle();
        
        /// <summary>
        /// DispId 40. It returns an int, the width of SetLineColor's nRGB at 48.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(40)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int GetLineColor();
        
        /// <summary>
        /// DispId 41. It returns an int and takes no arguments, matching the int that SetLineWidth
        /// at 25 takes.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(41)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int GetLineWidth();
        
        /// <summary>
        /// DispId 42. The count is 16-bit, so the largest positive value it can carry is 32767.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(42)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        short GetFillStyleCount();
        
        /// <summary>
        /// DispId 43. Both argument and result are short, so passing an int needs an explicit cast,
        /// which wraps values outside -32768 through 32767; for example, 70000 becomes 4464.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(43)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        short SetTextLevel(short nLevel);
        
        /// <summary>
        /// DispId 44. It takes a short and returns a short, with the result delivered in the return
        /// VARIANT rather than through a ref parameter.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(44)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        short SetTextStyle(short nStyle);
        
        /// <summary>
        /// DispId 45, the same short-in, short-out shape as SetTextStyle. The value it takes has
        /// the width GetFillStyle returns.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(45)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        short SetFillStyle(short nStyle);
        
        /// <summary>
        /// DispId 46. nRGB is a signed 32-bit int, so a hex literal above 0x7FFFFFFF needs an
        /// unchecked cast; for example, 0xFFFFFFFF becomes -1.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(46)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int SetTextColor(int nRGB);
        
        /// <summary>
        /// DispId 47, the same int-in, int-out shape as SetTextColor and SetLineColor. GetFillColor
        /// at 37 returns the same width.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(47)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int SetFillColor(int nRGB);
        
        /// <summary>
        /// DispId 48, the last of the three int color setters. Its value has the width GetLineColor
        /// at 40 returns.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(48)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int SetLineColor(int nRGB);
        
        /// <summary>
        /// DispId 49. Like DeleteAllCustom, it takes no arguments and returns nothing, so nothing
        /// in this signature tells the caller what it changed.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(49)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void UnSelectAllCustom();
        
        /// <summary>
        /// DispId 50. pXPos and pYPos are by-reference ints and nCount is a separate int, so the
        /// caller supplies initialized variables for both references and chooses nCount itself.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(50)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool AddPolyLine(int nCustomID, ref int pXPos, ref int pYPos, int nCount);
        
        /// <summary>
        /// DispId 51. It takes five ints by value; the first is named nCustom rather than
        /// nCustomID. The object's answer comes back converted to bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(51)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool DrawRoute(int nCustom, int FromXPos, int FromYPos, int ToXPos, int ToYPos);
        
        /// <summary>
        /// DispId 52. It takes a custom id and returns an int read at call time.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(52)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int GetPolyCount(int nCustomID);
        
        /// <summary>
        /// DispId 53. The two ints after the id are written back by reference; read them together
        /// with the bool result from the same call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(53)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool GetPolyLatLon(int nCustomID, ref int pPosX, ref int pPosY);
        
        /// <summary>
        /// DispId 54. It passes two 32-bit ints by value and converts the object's VARIANT_BOOL
        /// answer to bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(54)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool SetPosition(int nPosX, int nPosY);
        
        /// <summary>
        /// DispId 55. It takes an int and returns an int, matching the width GetScale at 18
        /// returns.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(55)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int SetScale(int nNewScale);
        
        /// <summary>
        /// DispId 56. It takes a short and returns a short, the width of GetMapType and of the
        /// nMapType parameters on MapExistCheck, ExpVecMapInit, ShowMesh and ExpVecMapDelete.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(56)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        short SetMapType(short nNewMapType);
        
        /// <summary>
        /// DispId 57. It takes two int positions and a 16-bit map type and returns bool;
        /// MapExistCheckScale at 124 takes an int scale where this takes the short.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(57)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool MapExistCheck(int nPosX, int nPosY, short nMapType);
        
        /// <summary>
        /// DispId 58. It takes a short and returns a short, the width GetLineStyle at 39 returns.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(58)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        short SetLineStyle(short nStyle);
        
        /// <summary>
        /// DispId 59. Its parameter is spelled CustomID, but it is the same 32-bit int that the
        /// nCustomID parameters carry. The result is a short.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(59)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        short GetCustomType(int CustomID);
        
        /// <summary>
        /// DispId 60. The result is a double sent as VT_R8, so unlike the int results it can carry
        /// a fractional value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(60)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        double GetPolyDistance(int nCustomID);
        
        /// <summary>
        /// DispId 61. It takes no arguments and returns nothing, so any effect it has must be
        /// observed through other members.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(61)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void Update();
        
        /// <summary>
        /// DispId 62. Its only output is strPath, passed by reference, so the caller passes an
        /// assigned string variable and reads the replacement after the call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(62)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void GetMapXPath([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string strPath);
        
        /// <summary>
        /// DispId 63. Four ints go by value in the order FromLon, FromLat, ToLon, ToLat, with the
        /// Lon value before the Lat value in each pair, and a double comes back. Swapping the pairs
        /// sends each value to the other slot without any type error.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(63)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        double GetDistance(int FromLon, int FromLat, int ToLon, int ToLat);
        
        /// <summary>
        /// DispId 64. It takes two ints and returns an int, so the meaning of each msg and param
        /// value lies with the object, not with this declaration.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(64)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int SetParam(int msg, int param);
        
        /// <summary>
        /// DispId 65. It takes two BSTR strings around a 16-bit map type and returns bool;
        /// ExpVecMapDelete at 93 takes the first two of these parameters.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool ExpVecMapInit([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strExportPath, short nMapType, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strExt);
        
        /// <summary>
        /// DispId 66. It takes two ints by value and returns an int, so a caller adding many
        /// positions makes one Invoke round trip per position.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(66)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int ExpVecMapAddPos(int lngLongitude, int lngLatitude);
        
        /// <summary>
        /// DispId 67. It takes no arguments and returns an int, so whatever it works on must
        /// already be held by the object when it is called.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(67)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int ExpVecMapExecute();
        
        /// <summary>
        /// DispId 68. The two ints are written back by reference; SetCustomPos at 69 takes the same
        /// pair by value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(68)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool GetCustomPos(int nCustomID, ref int nPosX, ref int nPosY);
        
        /// <summary>
        /// DispId 69. It passes the id and two ints by value and returns the object's answer as
        /// bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(69)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool SetCustomPos(int nCustomID, int nPosX, int nPosY);
        
        /// <summary>
        /// DispId 70. strLabel is passed by reference, so the object can replace it, and the caller
        /// sees a new managed string afterwards.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(70)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool GetCustomLabel(int nCustomID, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string strLabel);
        
        /// <summary>
        /// DispId 71. strLabel goes in by value as a BSTR, so the caller's string variable is left
        /// unchanged by the call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(71)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool SetCustomLabel(int nCustomID, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strLabel);
        
        /// <summary>
        /// DispId 72, the same id-plus-ref-string shape as GetCustomLabel. It returns bool
        /// alongside the string it writes back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(72)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool GetCustomKana(int nCustomID, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string strKana);
        
        /// <summary>
        /// DispId 73, the same id-plus-BSTR shape as SetCustomLabel, with a bool result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(73)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool SetCustomKana(int nCustomID, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strKana);
        
        /// <summary>
        /// DispId 74. The id and nSubIndex are ints, nType and nSubType are shorts, and the last
        /// two parameters are BSTRs. The setters at 74, 79, 80 and 81 share their first five
        /// parameters and an int result, and differ only in the value after strTitle.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(74)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int SetCustomSubText(int nCustomID, int nSubIndex, short nType, short nSubType, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strTitle, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strValue);
        
        /// <summary>
        /// DispId 75. It passes an id and a sub index by value and returns bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(75)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool DeleteCustomSub(int nCustomID, int nSubIndex);
        
        /// <summary>
        /// DispId 76. It takes no arguments; the int it returns reflects the object's state at call
        /// time only.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(76)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int GetCustomCount();
        
        /// <summary>
        /// DispId 77. It takes an int index and returns an int; the signature has no separate
        /// success flag.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(77)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int GetCustomIdFromIndex(int nIndex);
        
        /// <summary>
        /// DispId 78. It takes an id and returns an int read at call time.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(78)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int GetCustomSubCount(int nCustomID);
        
        /// <summary>
        /// DispId 79. The value after strTitle is a single int; GetCustomSubLong at 96 returns it
        /// by reference.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(79)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int SetCustomSubLong(int nCustomID, int nSubIndex, short nType, short nSubType, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strTitle, int nValue);
        
        /// <summary>
        /// DispId 80. The value is the int pair nValue1, nValue2, the pair GetCustomSubPoint at 97
        /// returns by reference.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(80)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int SetCustomSubPoint(int nCustomID, int nSubIndex, short nType, short nSubType, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strTitle, int nValue1, int nValue2);
        
        /// <summary>
        /// DispId 81. The value is a second BSTR, strData, matching the ref string GetCustomSubData
        /// at 98 returns.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(81)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int SetCustomSubData(int nCustomID, int nSubIndex, short nType, short nSubType, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strTitle, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strData);
        
        /// <summary>
        /// DispId 82. nType is an int here, unlike the short nType parameters of the CustomSub
        /// members, so values move between them only with a cast.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(82)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int GetCustomFormat(int nCustomID, int nType);
        
        /// <summary>
        /// DispId 83. It takes an id, an int type and an int value, and returns an int.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(83)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int SetCustomFormat(int nCustomID, int nType, int nValue);
        
        /// <summary>
        /// DispId 84. Both strings are passed by reference, so the call can replace either one or
        /// both.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(84)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool GetMdiGroup([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string strMdiPath, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string strMdiGroup);
        
        /// <summary>
        /// DispId 85. It takes a file name as a BSTR, an int and a short, and returns bool;
        /// ExportRcx at 86 adds one more BSTR at the end.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(85)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool ExportRcm([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strRcmFileName, int nVerType, short nExpType);
        
        /// <summary>
        /// DispId 86. strPassword is marshaled as an ordinary BSTR, like the other strings.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(86)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool ExportRcx([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strRcxFileName, int nVerType, short nExpType, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strPassword);
        
        /// <summary>
        /// DispId 87. It takes a single BSTR and returns nothing.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(87)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void SetMdiPath([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strMdiPath);
        
        /// <summary>
        /// DispId 88. It returns a 16-bit count, the same width as GetMdiGroupName's nIndex.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(88)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        short GetMdiGroupCount();
        
        /// <summary>
        /// DispId 89. nIndex is a short, and strMdiGroup comes back by reference.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(89)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool GetMdiGroupName(short nIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string strMdiGroup);
        
        /// <summary>
        /// DispId 90. It takes a single BSTR and returns bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(90)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool SetMdiGroup([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strMdiGroup);
        
        /// <summary>
        /// DispId 91. It takes one BSTR and returns bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(91)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool ShowMeshInit([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strMapFolder);
        
        /// <summary>
        /// DispId 92. It takes a short and an int nRGB and returns a short.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(92)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        short ShowMesh(short nMapType, int nRGB);
        
        /// <summary>
        /// DispId 93. It takes the same BSTR and 16-bit pair that begin ExpVecMapInit's argument
        /// list, without strExt.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(93)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool ExpVecMapDelete([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strExportPath, short nMapType);
        
        /// <summary>
        /// DispId 94. It takes an id and a sub index and returns a short, the same width as the
        /// nType values the CustomSub members exchange.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(94)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        short GetCustomSubType(int nCustomID, int nSubIndex);
        
        /// <summary>
        /// DispId 95. It mirrors SetCustomSubText, but every parameter after nSubIndex is by
        /// reference, so nType, nSubType, strTitle and strValue are all outputs and need assigned
        /// variables.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(95)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool GetCustomSubText(int nCustomID, int nSubIndex, ref short nType, ref short nSubType, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string strTitle, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string strValue);
        
        /// <summary>
        /// DispId 96. It mirrors SetCustomSubLong, with nValue and the leading type and title
        /// parameters all returned by reference.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(96)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool GetCustomSubLong(int nCustomID, int nSubIndex, ref short nType, ref short nSubType, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string strTitle, ref int nValue);
        
        /// <summary>
        /// DispId 97. nValue1 and nValue2 both come back by reference, alongside the type and title
        /// outputs.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(97)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool GetCustomSubPoint(int nCustomID, int nSubIndex, ref short nType, ref short nSubType, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string strTitle, ref int nValue1, ref int nValue2);
        
        /// <summary>
        /// DispId 98. strData comes back by reference as a BSTR; GetCustomSubDataExt at 119 reads
        /// another string for the same id and index.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(98)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool GetCustomSubData(int nCustomID, int nSubIndex, ref short nType, ref short nSubType, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string strTitle, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string strData);
        
        /// <summary>
        /// DispId 99. It takes an id and returns bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(99)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool IsCustomSelected(int nCustomID);
        
        /// <summary>
        /// DispId 100. It takes a file name and an int lngStartId and returns an int; ImportRcx at
        /// 101 adds a BSTR password.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(100)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int ImportRcm([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strRcmFileName, int lngStartId);
        
        /// <summary>
        /// DispId 101. It has the same first two parameters as ImportRcm, plus strPassword as a
        /// BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(101)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int ImportRcx([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strRcxFileName, int lngStartId, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strPassword);
        
        /// <summary>
        /// DispId 102, hidden. hdc carries the OLE_HANDLE alias and is passed by reference, so the
        /// object can write a value back into the caller's variable; l, t, r and b go by value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(102)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void DrawDCMain([System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_HANDLE")] ref int hdc, int l, int t, int r, int b);
        
        /// <summary>
        /// DispId 103, hidden. It has the same by-reference hdc and four ints as DrawDCMain, but
        /// hdc here lacks the OLE_HANDLE alias.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(103)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void DrawDCEx_(ref int hdc, int l, int t, int r, int b);
        
        /// <summary>
        /// DispId 104, hidden. Here hdc is passed by value, so nothing is written back to the
        /// caller.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(104)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void DrawDCExEx_(int hdc, int l, int t, int r, int b);
        
        /// <summary>
        /// DispId 105, the only drawing member not marked hidden. hdc and l, t, r, b go by value,
        /// and the four trailing ints come back by reference in left, top, right, bottom order.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(105)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void DrawDC(int hdc, int l, int t, int r, int b, ref int lpLeft, ref int lpTop, ref int lpRight, ref int lpBottom);
        
        /// <summary>
        /// DispId 106. It takes an int id, a BSTR title and two ints, and returns bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(106)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool SetContextMenu(int lngMenuId, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strMenuTitle, int lngStatus, int lngExt);
        
        /// <summary>
        /// DispId 107. It takes five ints and a double; the double is sent as VT_R8 and is the only
        /// floating-point argument in the interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(107)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool AddOval(int lngId, int lngLon, int lngLat, int lngWidth, int lngHeight, double sngRadian);
        
        /// <summary>
        /// DispId 108. It takes a BSTR path and an int lngExt and returns bool. SaveCustomTemplate
        /// at 109 has the identical signature, so calling one in place of the other still
        /// type-checks.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(108)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool LoadCustomTemplate([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strTemplateFile, int lngExt);
        
        /// <summary>
        /// DispId 109. It has the same BSTR-and-int signature as LoadCustomTemplate, with a bool
        /// result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(109)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool SaveCustomTemplate([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strTemplateFile, int lngExt);
        
        /// <summary>
        /// DispId 110. lngFolderId, a BSTR name and lngParentId go by value; SetClass at 115 has
        /// the same signature, and GetClass at 111 returns the name and parent by reference.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(110)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool AddClass(int lngFolderId, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strFolderName, int lngParentId);
        
        /// <summary>
        /// DispId 111. strFolderName and lngParentId are written back by reference for the folder
        /// id passed in.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(111)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool GetClass(int lngFolderId, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string strFolderName, ref int lngParentId);
        
        /// <summary>
        /// DispId 112. It returns an int read at call time, the folder counterpart of
        /// GetCustomCount.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(112)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int GetClassCount();
        
        /// <summary>
        /// DispId 113. It takes an index and returns an id, the folder counterpart of
        /// GetCustomIdFromIndex.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(113)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int GetClassIdFromIndex(int lngIndex);
        
        /// <summary>
        /// DispId 114. The extra int lngExt also appears on DeleteAllClass, LoadCustomTemplate and
        /// SaveCustomTemplate.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(114)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool DeleteClass(int lngFolderId, int lngExt);
        
        /// <summary>
        /// DispId 115. It has the same three parameters as AddClass, in the same order.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(115)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool SetClass(int lngFolderId, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strFolderName, int lngParentId);
        
        /// <summary>
        /// DispId 116. It takes a custom id and a folder id; GetCustomClass at 117 returns the
        /// folder id by reference for a given custom id.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(116)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool SetCustomClass(int lngCustomId, int lngFolderId);
        
        /// <summary>
        /// DispId 117. lngFolderId is written back by reference, and the bool result comes from the
        /// same call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(117)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool GetCustomClass(int lngCustomId, ref int lngFolderId);
        
        /// <summary>
        /// DispId 118. It takes one int and returns an int.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(118)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int SetDefClass(int lngFolderId);
        
        /// <summary>
        /// DispId 119. It takes the same id and sub index as GetCustomSubData, with strExt returned
        /// by reference.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(119)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool GetCustomSubDataExt(int nCustomID, int nSubIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string strExt);
        
        /// <summary>
        /// DispId 120. It returns nothing, so the caller has no result to check.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(120)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void DeleteAllClass(int lngExt);
        
        /// <summary>
        /// DispId 121. It takes an int and returns bool, the same shape as CheckCustomID.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(121)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool CheckClassID(int nClassID);
        
        /// <summary>
        /// DispId 122. The two offsets come back by reference; SetCustomLabelOffset at 123 takes
        /// the same pair by value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(122)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool GetCustomLabelOffset(int nCustomID, ref int nOffsetX, ref int nOffsetY);
        
        /// <summary>
        /// DispId 123. It takes the id and two ints by value and returns bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(123)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool SetCustomLabelOffset(int nCustomID, int nOffsetX, int nOffsetY);
        
        /// <summary>
        /// DispId 124, the highest positive id. It takes two int positions and an int nScale and
        /// returns bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(124)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool MapExistCheckScale(int nPosX, int nPosY, int nScale);
        
        /// <summary>
        /// -552 is the standard OLE DispId for the stock AboutBox method, which takes no arguments
        /// and returns nothing.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void AboutBox();
    }
}
