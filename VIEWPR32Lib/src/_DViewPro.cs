/*
 * Exposes a COM object's dispatch interface to managed code as a set of properties and methods
 * that have no managed bodies. A caller gets the COM object, casts it to this interface, and each
 * member access then becomes one IDispatch call. The interop marshaler converts the arguments and
 * the results along the way, with strings crossing as BSTRs and an object value crossing as a
 * VARIANT. No state is held on the managed side: each value that is read or written lives in the
 * COM object. Nothing here enforces an order of calls, so any ordering a caller relies on comes
 * from the object itself.
 */
namespace VIEWPR32Lib {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Late-bound dispatch interface for the viewer control. Every call is routed through IDispatch
    /// by the DispId on each member, not by its slot in this declaration. Reordering, adding or
    /// removing members here leaves existing calls working. Changing a DispId silently sends the
    /// call to a different control method or fails at run time.
    /// </summary>
    [Guid("9628D781-DF15-11CF-8261-444553540000")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface _DViewPro {
        
        /// <summary>
        /// The control's properties. Distances are in twips, FontSize in points and TextAngle in tenths
        /// of a degree. Setting Text draws it at CurrentX/CurrentY with the current font; setting
        /// CalcTextWidth only measures, into ObjectWidth; setting Table, Footer or Picture draws one
        /// table row, the page footer or the picture. Action starts a preview or a print.
        /// </summary>
        [DispId(1)]
        enumAction Action { get; set; }
        
        /// <summary>
        /// Each get and each set is a separate round trip across COM. Code that reads a property
        /// inside a loop pays for one dispatch call per read, so a value needed many times is
        /// better read once and kept in a local.
        /// </summary>
        [DispId(2)]
        int CurrentX { get; set; }
        
        [DispId(3)]
        int CurrentY { get; set; }
        
        /// <summary>
        /// The value is a plain string with both accessors. Whatever happens when it is assigned is
        /// done by the COM object, not by this declaration, and reading it back is a separate
        /// dispatch call.
        /// </summary>
        [DispId(4)]
        string Text { get; set; }
        
        /// <summary>
        /// The property is typed as an enum, but C# lets any integer be cast to enumFontName. Such
        /// a value passes compile-time checks and is sent as it stands, because this declaration
        /// does not validate it.
        /// </summary>
        [DispId(5)]
        enumFontName FontName { get; set; }
        
        /// <summary>
        /// CurrentX and CurrentY are 32-bit ints, while FontSize, TextAngle, CurrentPage and Zoom
        /// are shorts. A short only spans -32768 to 32767, and an unchecked cast such as
        /// (short)40000 arrives as -25536.
        /// </summary>
        [DispId(6)]
        short FontSize { get; set; }
        
        [DispId(7)]
        bool FontBold { get; set; }
        
        [DispId(8)]
        bool FontItalic { get; set; }
        
        /// <summary>
        /// This is a string property with a getter as well as a setter. The compiler therefore
        /// accepts reads of it, and what a read returns is whatever the COM object reports.
        /// </summary>
        [DispId(9)]
        string CalcTextWidth { get; set; }
        
        /// <summary>
        /// ObjectWidth and ObjectHeight are settable ints as well as readable, so a caller can
        /// overwrite either one.
        /// </summary>
        [DispId(10)]
        int ObjectWidth { get; set; }
        
        [DispId(11)]
        int ObjectHeight { get; set; }
        
        /// <summary>
        /// Orientation and PageSize are enum-typed, so a raw number needs an explicit cast to the
        /// enum type. Nothing in this declaration limits those numbers to the enum's defined
        /// members.
        /// </summary>
        [DispId(12)]
        enumOrientation Orientation { get; set; }
        
        [DispId(13)]
        enumPageSize PageSize { get; set; }
        
        /// <summary>
        /// PageWidth and PageHeight are 32-bit ints. Some methods take widths as short instead,
        /// GetCalcZoom among them, and a value above 32767 cannot be handed to those without a
        /// narrowing cast.
        /// </summary>
        [DispId(14)]
        int PageWidth { get; set; }
        
        [DispId(15)]
        int PageHeight { get; set; }
        
        /// <summary>
        /// The four margins are separate properties. Setting all of them takes four dispatch calls,
        /// one per side.
        /// </summary>
        [DispId(16)]
        int MarginLeft { get; set; }
        
        [DispId(17)]
        int MarginTop { get; set; }
        
        [DispId(18)]
        int MarginRight { get; set; }
        
        [DispId(19)]
        int MarginBottom { get; set; }
        
        /// <summary>
        /// ObjectMarginHorz and ObjectMarginVert are ints like the page margins. They can be set
        /// independently of each other.
        /// </summary>
        [DispId(20)]
        int ObjectMarginHorz { get; set; }
        
        [DispId(21)]
        int ObjectMarginVert { get; set; }
        
        [DispId(22)]
        short TextAngle { get; set; }
        
        [DispId(23)]
        enumPenStyle PenStyle { get; set; }
        
        /// <summary>
        /// This property is typed object, so any value compiles. The marshaler wraps it in a
        /// VARIANT, and whether that value's type is accepted is decided only when the call runs.
        /// </summary>
        [DispId(24)]
        object Picture { get; set; }
        
        /// <summary>
        /// PrintDialog is an enum-typed property like Orientation, so the same rule about casting
        /// raw numbers applies to it.
        /// </summary>
        [DispId(25)]
        enumPrintDialog PrintDialog { get; set; }
        
        /// <summary>
        /// CurrentPage is a short, so a page number above 32767 cannot be set without an explicit
        /// cast, and that cast wraps the value.
        /// </summary>
        [DispId(26)]
        short CurrentPage { get; set; }
        
        /// <summary>
        /// TotalPages has only a getter, so any assignment to it fails at compile time.
        /// </summary>
        [DispId(27)]
        short TotalPages { get; }
        
        /// <summary>
        /// Zoom is a short, so the value passed and the value read back both stay within -32768 to
        /// 32767.
        /// </summary>
        [DispId(28)]
        short Zoom { get; set; }
        
        /// <summary>
        /// Table and TableFormat are both plain strings. Their content is interpreted by the COM
        /// object, and this declaration checks no format.
        /// </summary>
        [DispId(29)]
        string Table { get; set; }
        
        [DispId(30)]
        string TableFormat { get; set; }
        
        /// <summary>
        /// Footer is a plain settable string, like Table.
        /// </summary>
        [DispId(31)]
        string Footer { get; set; }
        
        /// <summary>
        /// ObjectAlign is enum-typed, so values are written through enumObjectAlign or an explicit
        /// cast to it.
        /// </summary>
        [DispId(32)]
        enumObjectAlign ObjectAlign { get; set; }
        
        /// <summary>
        /// PreserveSig means the value declared here is the raw value the method returns, with no
        /// HRESULT-to-exception conversion. Callers must check the returned short themselves,
        /// because a failure inside the control does not necessarily surface as a .NET exception.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(122)]
        short StartDoc();
        
        /// <summary>
        /// EndDoc takes no arguments. Whatever it ends is held inside the COM object, not passed in
        /// by the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(123)]
        short EndDoc();
        
        /// <summary>
        /// NewPage has no arguments either, so it acts on state held by the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(124)]
        short NewPage();
        
        /// <summary>
        /// DrawPixel takes no coordinates at all. DrawPixel2 takes X and Y, so this form draws at a
        /// position the caller does not supply in the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(125)]
        short DrawPixel();
        
        /// <summary>
        /// This form passes a single X, Y pair. DrawLine2 passes both ends as x1, y1, x2 and y2, so
        /// this form has one endpoint that does not come from its arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(126)]
        short DrawLine(int X, int Y);
        
        /// <summary>
        /// Both endpoints are given explicitly, so this call does not depend on any earlier
        /// position for its geometry.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(127)]
        short DrawLine2(int x1, int y1, int x2, int y2);
        
        /// <summary>
        /// This form passes two coordinates, whereas DrawRectangle2 passes X, Y, w and h. Any
        /// corner or size not given here is not supplied by this call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(128)]
        short DrawRectangle(int X, int Y);
        
        /// <summary>
        /// This form passes two ints, whereas DrawEllipse2 passes a full box of X, Y, w and h.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(129)]
        short DrawEllipse(int X, int Y);
        
        /// <summary>
        /// This form takes four ints, whereas DrawRoundRect2 takes six, adding a second width and
        /// height, w2 and h2.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(130)]
        short DrawRoundRect(int x2, int y2, int x3, int y3);
        
        /// <summary>
        /// DrawArc, DrawChord and DrawPie each take three coordinate pairs. Their counterparts with
        /// the suffix 2 take four pairs, starting from x1 and y1.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(131)]
        short DrawArc(int x2, int y2, int x3, int y3, int x4, int y4);
        
        /// <summary>
        /// DrawChord has the same six-int shape as DrawArc. DrawChord2 takes eight values.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(132)]
        short DrawChord(int x2, int y2, int x3, int y3, int x4, int y4);
        
        /// <summary>
        /// DrawPie has the same six-int shape as DrawArc and DrawChord. DrawPie2 takes eight ints.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(133)]
        short DrawPie(int x2, int y2, int x3, int y3, int x4, int y4);
        
        /// <summary>
        /// Only a radius is passed, so the centre comes from the control's current position rather
        /// than from an argument. Use DrawCircle2 to place the centre explicitly.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(134)]
        short DrawCircle(int radius);
        
        /// <summary>
        /// The position and the text are both passed here, and the string is marshaled as a BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(135)]
        short DrawText(int X, int Y, [MarshalAs(UnmanagedType.BStr)] string Text);
        
        /// <summary>
        /// The file name is passed as a string, along with a destination box of X, Y, w and h. The
        /// file itself is opened by the COM object, not by managed code.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(136)]
        short DrawPicture([MarshalAs(UnmanagedType.BStr)] string Filename, int X, int Y, int w, int h);
        
        /// <summary>
        /// Both page bounds are shorts. PrintPages2 has the identical signature under its own
        /// DispId, so each name reaches its own dispatch member.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(137)]
        short PrintPages(short StartPage, short EndPage);
        
        /// <summary>
        /// This method returns void, so the caller gets no result to check. GetScrollPosition takes
        /// the same kind of short Bar argument and returns a short.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(138)]
        void SetScrollPosition(short Bar, short Pos);
        
        /// <summary>
        /// The position comes back as a short. Read it before calling SetScrollPosition if the old
        /// value is needed later.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(139)]
        short GetScrollPosition(short Bar);
        
        /// <summary>
        /// This method returns a bool, while LoadDocument and most other methods return a short.
        /// Success checks therefore cannot be written the same way across save and load.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(140)]
        bool SaveDocument([MarshalAs(UnmanagedType.BStr)] string FilePath);
        
        /// <summary>
        /// LoadDocument returns a short, while SaveDocument returns a bool, so the two results are
        /// tested differently.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(141)]
        short LoadDocument([MarshalAs(UnmanagedType.BStr)] string FilePath);
        
        /// <summary>
        /// The page is chosen by a short argument, in the same numeric range as CurrentPage.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(142)]
        short ExportPage([MarshalAs(UnmanagedType.BStr)] string FilePath, short Page);
        
        /// <summary>
        /// ImportPage takes only a file path. Any target page is not passed in the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(143)]
        short ImportPage([MarshalAs(UnmanagedType.BStr)] string FilePath);
        
        /// <summary>
        /// This form takes the centre and the radius together, all three as ints.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(144)]
        short DrawCircle2(int X, int Y, int radius);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(145)]
        short DrawEllipse2(int X, int Y, int w, int h);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(146)]
        short DrawRectangle2(int X, int Y, int w, int h);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(147)]
        short DrawRoundRect2(int X, int Y, int w, int h, int w2, int h2);
        
        /// <summary>
        /// KillPrintJob takes no arguments and returns a short.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(148)]
        short KillPrintJob();
        
        /// <summary>
        /// This method returns void, so there is no status value to inspect after it runs.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(149)]
        void SetPalettePicture([MarshalAs(UnmanagedType.BStr)] string Filename);
        
        /// <summary>
        /// Width, height and ColorBits are all shorts, and the method returns void. The input and
        /// output paths are opened by the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(150)]
        void ConvertWmfToBmp([MarshalAs(UnmanagedType.BStr)] string InputFile, [MarshalAs(UnmanagedType.BStr)] string OutputFile, short w, short h, short ColorBits);
        
        /// <summary>
        /// The font name goes in as a string. The FontName property, by contrast, is an enum, so a
        /// name that has no member in that enum can only be passed through this method.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(151)]
        void SetCustomFontName([MarshalAs(UnmanagedType.BStr)] string FontName);
        
        /// <summary>
        /// PageToClient and ClientToPage take their coordinates by value and return nothing, so no
        /// converted point comes back through this signature. Any result has to be read from the
        /// control's own state afterwards.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(152)]
        void PageToClient(int X, int Y);
        
        /// <summary>
        /// ClientToPage has the same two-int, void shape as PageToClient.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(153)]
        void ClientToPage(int X, int Y);
        
        /// <summary>
        /// StartOverlay takes a short page number, while EndOverlay takes none. This suggests
        /// EndOverlay applies to whatever overlay the COM object currently holds.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(154)]
        short StartOverlay(short Page);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(155)]
        short EndOverlay();
        
        /// <summary>
        /// The Flag argument is a bare short, and its meaning is defined by the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(156)]
        short CaptureScreen(short Flag);
        
        /// <summary>
        /// The file is named by a string, and the result comes back as a single short.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(157)]
        short GetBitmapSize([MarshalAs(UnmanagedType.BStr)] string Filename);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(158)]
        short GetClipboardBitmapSize();
        
        /// <summary>
        /// The window is identified by an int argument, and the result is a short.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(159)]
        short GetFormSize(int hWnd);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(160)]
        short PrintForm(int hWnd);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(161)]
        short PrintClipboard();
        
        /// <summary>
        /// The unit code is passed as a short and is not checked against any enum here.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(162)]
        short SetCustomUnit(short unit);
        
        /// <summary>
        /// This method returns a 32-bit int, wider than the short that most methods in this
        /// interface return.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(163)]
        int GetMetaFileInfo([MarshalAs(UnmanagedType.BStr)] string Filename);
        
        /// <summary>
        /// The DPI is a short, so values above 32767 would need a narrowing cast.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(164)]
        short SetWmfRenderDPI(short DPI);
        
        /// <summary>
        /// GetPrinterCount and GetPrinter(Index) together enumerate printers. The name returned by
        /// GetPrinter can be passed to SetPrinter, which reports success as a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(165)]
        short GetPrinterCount();
        
        /// <summary>
        /// The name comes back as a BSTR, which the marshaler turns into a managed string. The
        /// Index parameter is a short, the same type that GetPrinterCount returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(166)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetPrinter(short Index);
        
        /// <summary>
        /// The device name goes in as a BSTR, and success comes back as a bool rather than a short.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(167)]
        bool SetPrinter([MarshalAs(UnmanagedType.BStr)] string DeviceName);
        
        /// <summary>
        /// LPrint and LPrint2 have the same signature but separate DispIds, so each name reaches
        /// its own member.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(168)]
        short LPrint([MarshalAs(UnmanagedType.BStr)] string dataString);
        
        /// <summary>
        /// LoadScript takes a path. RunScript takes the script data itself, and AppendScriptLine
        /// takes a file name plus one line.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(169)]
        short LoadScript([MarshalAs(UnmanagedType.BStr)] string Path);
        
        /// <summary>
        /// The page is a short, in the same range as CurrentPage.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(170)]
        short ShowPage(short Page);
        
        /// <summary>
        /// Hide is a short rather than a bool, so the caller passes a number, and how that number
        /// is read is up to the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(171)]
        void HideScrollBar(short Bar, short Hide);
        
        /// <summary>
        /// Both Orient and Pos are shorts, and the method returns nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(172)]
        void SetPagePosition(short Orient, short Pos);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(173)]
        short PrintPages2(short StartPage, short EndPage);
        
        /// <summary>
        /// The name is set as a string and nothing is returned.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(174)]
        void SetDocName([MarshalAs(UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// This method takes three separate strings: a dialog caption, a message and a
        /// cancel-button caption.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(175)]
        void SetAbortText([MarshalAs(UnmanagedType.BStr)] string DlgCaption, [MarshalAs(UnmanagedType.BStr)] string Message, [MarshalAs(UnmanagedType.BStr)] string CancelCaption);
        
        /// <summary>
        /// PageWidth here is a short, even though the PageWidth property is an int.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(176)]
        short GetCalcZoom(short PageWidth);
        
        /// <summary>
        /// SetControlInfo and GetControlInfo are both keyed by a short which. The getter returns
        /// its value as a BSTR string.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(177)]
        void SetControlInfo(short which, [MarshalAs(UnmanagedType.BStr)] string Info);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(178)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetControlInfo(short which);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(179)]
        short AppendScriptLine([MarshalAs(UnmanagedType.BStr)] string Filename, [MarshalAs(UnmanagedType.BStr)] string ScriptLine);
        
        /// <summary>
        /// MsgID is an int and Msg is a string, and the method returns no result.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(180)]
        void SendScriptMessage(int MsgID, [MarshalAs(UnmanagedType.BStr)] string Msg);
        
        /// <summary>
        /// CenterPage takes no arguments and returns nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(181)]
        void CenterPage();
        
        /// <summary>
        /// SetCursor and StartDragAndDrop share the same parameter list, an int hInst and a cursor
        /// name, and both return an int.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(182)]
        int SetCursor(int hInst, [MarshalAs(UnmanagedType.BStr)] string cursorName);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(183)]
        short LPrint2([MarshalAs(UnmanagedType.BStr)] string dataString);
        
        /// <summary>
        /// A hotspot is given a name, a box of X, Y, w and h, and a data string. The call returns a
        /// short.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(184)]
        short AddHotspot([MarshalAs(UnmanagedType.BStr)] string Name, int X, int Y, int w, int h, [MarshalAs(UnmanagedType.BStr)] string Data);
        
        /// <summary>
        /// The hotspot is chosen by a short index together with an X and Y, and the result comes
        /// back as a string.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(185)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetHotspot(short Index, int X, int Y);
        
        /// <summary>
        /// The count is a short, the same type as the Index parameters of GetHotspot and
        /// RemoveHotspot.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(186)]
        short GetHotspotCount();
        
        /// <summary>
        /// RemoveHotspot removes by short index. RemoveObject, by contrast, removes by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(187)]
        short RemoveHotspot(short Index);
        
        /// <summary>
        /// The device and the port are strings, and the Capability code is a short. The result is
        /// an int.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(188)]
        int GetPrinterCapabilities([MarshalAs(UnmanagedType.BStr)] string Device, short Capability, [MarshalAs(UnmanagedType.BStr)] string Port);
        
        /// <summary>
        /// AbortPrintDialog takes no arguments and returns void.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(189)]
        void AbortPrintDialog();
        
        /// <summary>
        /// GetObjectCount returns a short. GetObjectName maps an index to a name, and
        /// GetObjectIndex maps a name back to an index.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(190)]
        short GetObjectCount();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(191)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetObjectName(short Index);
        
        /// <summary>
        /// Objects are addressed here by name. The index-based calls use short indexes instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(192)]
        short RemoveObject([MarshalAs(UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// GetObjectInfo takes a name and returns a short.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(193)]
        short GetObjectInfo([MarshalAs(UnmanagedType.BStr)] string Name);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(194)]
        short GetObjectIndex([MarshalAs(UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// The result is a name string, which can then be passed to the name-based object methods.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(195)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetObjectFromPosition(int X, int Y);
        
        /// <summary>
        /// GetSelectedObject returns a string. SelectObject takes a name and returns a short.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(196)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetSelectedObject();
        
        /// <summary>
        /// UpdateDoc has no arguments and no return value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(197)]
        void UpdateDoc();
        
        /// <summary>
        /// AddObject takes ten arguments. InsertObject adds a leading InsertIndex to the same list,
        /// and ModifyObject drops ObjectType but adds int Modify and Replace flags.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(198)]
        short AddObject([MarshalAs(UnmanagedType.BStr)] string Name, short ObjectType, int X, int Y, int w, int h, [MarshalAs(UnmanagedType.BStr)] string Data, [MarshalAs(UnmanagedType.BStr)] string Fmt, [MarshalAs(UnmanagedType.BStr)] string Attrib, [MarshalAs(UnmanagedType.BStr)] string AttribAfter);
        
        /// <summary>
        /// SaveObjects and LoadObjects both return void, so neither call gives the caller a success
        /// value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(199)]
        void SaveObjects([MarshalAs(UnmanagedType.BStr)] string Filename);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(200)]
        void LoadObjects([MarshalAs(UnmanagedType.BStr)] string Filename);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(201)]
        short ModifyObject([MarshalAs(UnmanagedType.BStr)] string Name, int X, int Y, int w, int h, [MarshalAs(UnmanagedType.BStr)] string Data, [MarshalAs(UnmanagedType.BStr)] string Fmt, [MarshalAs(UnmanagedType.BStr)] string Attrib, [MarshalAs(UnmanagedType.BStr)] string AttribAfter, int Modify, int Replace);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(202)]
        int StartDragAndDrop(int hInst, [MarshalAs(UnmanagedType.BStr)] string cursorName);
        
        /// <summary>
        /// The grid cell counts are passed as two shorts. DrawBoundGrid takes a single short Flag
        /// instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(203)]
        void DrawBoundGrid2(short CellNumHorz, short CellNumVert);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(204)]
        void DrawBoundGrid(short Flag);
        
        /// <summary>
        /// Open is a bool. The extension, the default file name and the filter are strings, and the
        /// result is a short.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(205)]
        short ShowFileDialog(bool Open, [MarshalAs(UnmanagedType.BStr)] string Ext, [MarshalAs(UnmanagedType.BStr)] string Filename, [MarshalAs(UnmanagedType.BStr)] string Filter);
        
        /// <summary>
        /// This is the same as AddObject with a short InsertIndex placed first in the argument
        /// list.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(206)]
        short InsertObject(short InsertIndex, [MarshalAs(UnmanagedType.BStr)] string Name, short ObjectType, int X, int Y, int w, int h, [MarshalAs(UnmanagedType.BStr)] string Data, [MarshalAs(UnmanagedType.BStr)] string Fmt, [MarshalAs(UnmanagedType.BStr)] string Attrib, [MarshalAs(UnmanagedType.BStr)] string AttribAfter);
        
        /// <summary>
        /// Undo takes no arguments and returns a short.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(207)]
        short Undo();
        
        /// <summary>
        /// ParseStr, ReplaceStr and RepeatStr each run in the COM object and return a new BSTR.
        /// Each use costs one dispatch call, unlike managed string methods.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(208)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ParseStr([MarshalAs(UnmanagedType.BStr)] string str, [MarshalAs(UnmanagedType.BStr)] string token1, [MarshalAs(UnmanagedType.BStr)] string token2);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(209)]
        short SelectObject([MarshalAs(UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// The object is named by a string, and its new position is given as a short Index.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(210)]
        short SetObjectOrder([MarshalAs(UnmanagedType.BStr)] string Name, short Index);
        
        /// <summary>
        /// SetCurrentPageObjects takes a short page. The other current-page calls take no page at
        /// all and so act on what this call selects.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(211)]
        short SetCurrentPageObjects(short Page);
        
        /// <summary>
        /// GetObjectPageCount returns a short and takes no arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(212)]
        short GetObjectPageCount();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(213)]
        short DrawCurrentPageObjects();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(214)]
        short RemoveAllPageObjects();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(215)]
        short RemoveCurrentPageObjects();
        
        /// <summary>
        /// The handle comes back as an int, and how it is to be used is defined by the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(216)]
        int GetObjectPictureHandle([MarshalAs(UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// StartAppend and EndAppend take no arguments, and both return shorts.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(217)]
        short StartAppend();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(218)]
        short EndAppend();
        
        /// <summary>
        /// The object page to remove is chosen by a short index.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(219)]
        short RemoveObjectPage(short Index);
        
        /// <summary>
        /// StoreCurrentPageObjects returns void and takes no page, so it acts on the current page
        /// held in the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(220)]
        void StoreCurrentPageObjects();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(221)]
        short SaveScript([MarshalAs(UnmanagedType.BStr)] string Filename);
        
        /// <summary>
        /// The file contents come back as one BSTR string.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(222)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string LoadString([MarshalAs(UnmanagedType.BStr)] string Filename);
        
        /// <summary>
        /// Style is an int and the result is a short.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(223)]
        short EnumerateFonts(int Style);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(224)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ReplaceStr([MarshalAs(UnmanagedType.BStr)] string sIn, [MarshalAs(UnmanagedType.BStr)] string sFind, [MarshalAs(UnmanagedType.BStr)] string sReplace);
        
        /// <summary>
        /// SaveScript2 has the same signature as SaveScript under a separate DispId.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(225)]
        short SaveScript2([MarshalAs(UnmanagedType.BStr)] string Filename);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(226)]
        short RunScript([MarshalAs(UnmanagedType.BStr)] string Data);
        
        /// <summary>
        /// The four margins are ints, while the final Flag is a short.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(227)]
        short ClipPage(int marginL, int marginR, int marginT, int marginB, short Flag);
        
        /// <summary>
        /// SaveAttributes and RestoreAttributes take no arguments. Whatever they keep lives in the
        /// COM object, not in a value the caller holds.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(228)]
        void SaveAttributes();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(229)]
        void RestoreAttributes();
        
        /// <summary>
        /// Preview and Preview2 are both void methods with no arguments, and each has its own
        /// DispId.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(230)]
        void Preview();
        
        /// <summary>
        /// The area is given as X, Y, w and h, and the method returns nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(231)]
        void EraseArea(int X, int Y, int w, int h);
        
        /// <summary>
        /// Name1 and Name2 are both strings, and the result is a short.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(232)]
        short SetObjectName([MarshalAs(UnmanagedType.BStr)] string Name1, [MarshalAs(UnmanagedType.BStr)] string Name2);
        
        /// <summary>
        /// SetObjectX, SetObjectY, SetObjectW and SetObjectH each change one field per dispatch
        /// call. ModifyObject passes all four values in a single call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(233)]
        short SetObjectX([MarshalAs(UnmanagedType.BStr)] string Name, int X);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(234)]
        short SetObjectY([MarshalAs(UnmanagedType.BStr)] string Name, int Y);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(235)]
        short SetObjectW([MarshalAs(UnmanagedType.BStr)] string Name, int w);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(236)]
        short SetObjectH([MarshalAs(UnmanagedType.BStr)] string Name, int h);
        
        /// <summary>
        /// The data goes in as a string under the object's name, and the result is a short.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(237)]
        short SetObjectData([MarshalAs(UnmanagedType.BStr)] string Name, [MarshalAs(UnmanagedType.BStr)] string Data);
        
        /// <summary>
        /// Merge is a short, and the attribute text is a string.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(238)]
        short SetObjectAttrib([MarshalAs(UnmanagedType.BStr)] string Name, [MarshalAs(UnmanagedType.BStr)] string Attrib, short Merge);
        
        /// <summary>
        /// GetObjectAttribValue returns an int. GetObjectAttribString takes the same two arguments
        /// but returns a string.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(239)]
        int GetObjectAttribValue([MarshalAs(UnmanagedType.BStr)] string Name, [MarshalAs(UnmanagedType.BStr)] string Property);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(240)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetObjectAttribString([MarshalAs(UnmanagedType.BStr)] string Name, [MarshalAs(UnmanagedType.BStr)] string Property);
        
        /// <summary>
        /// SaveDocumentToRTF returns a short, while SaveDocument returns a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(241)]
        short SaveDocumentToRTF([MarshalAs(UnmanagedType.BStr)] string Filename);
        
        /// <summary>
        /// GetTextW takes the text to measure. GetTextH takes nothing, and both return ints.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(242)]
        int GetTextW([MarshalAs(UnmanagedType.BStr)] string Text);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(243)]
        int GetTextH();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(244)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string RepeatStr([MarshalAs(UnmanagedType.BStr)] string Data, short Count, [MarshalAs(UnmanagedType.BStr)] string Token);
        
        /// <summary>
        /// DrawArc2 takes eight values, where DrawArc takes six.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(245)]
        short DrawArc2(int x1, int y1, int x2, int y2, int x3, int y3, int x4, short y4);
        
        /// <summary>
        /// DrawChord2 has the same parameter list as DrawArc2.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(246)]
        short DrawChord2(int x1, int y1, int x2, int y2, int x3, int y3, int x4, short y4);
        
        /// <summary>
        /// DrawPie2 takes eight values, and all of them are ints.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(247)]
        short DrawPie2(int x1, int y1, int x2, int y2, int x3, int y3, int x4, int y4);
        
        /// <summary>
        /// This form takes the pixel position explicitly, whereas DrawPixel takes none.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(248)]
        short DrawPixel2(int X, int Y);
        
        /// <summary>
        /// The data and the token are strings, and the result is a short. GetArrayItem receives
        /// only an index, so whatever it reads is not passed by the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(249)]
        short StringToArray([MarshalAs(UnmanagedType.BStr)] string Data, [MarshalAs(UnmanagedType.BStr)] string Token);
        
        /// <summary>
        /// The index is a short and the item comes back as a BSTR string.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(250)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetArrayItem(short Index);
        
        /// <summary>
        /// The font name is a string and the result is an int.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(251)]
        int GetCharSetType([MarshalAs(UnmanagedType.BStr)] string FontName);
        
        /// <summary>
        /// Mem pages can be addressed by index, through GetMemPageName, or by name, through
        /// GetMemPageInfo and GetMemPageIndex. The count and the indexes are all shorts.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(252)]
        short GetMemPageCount();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(253)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetMemPageName(short Index);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(254)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetMemPageInfo([MarshalAs(UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// The mem page is named by a string and drawn into the box given by X, Y, w and h.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(255)]
        short DrawMemPage([MarshalAs(UnmanagedType.BStr)] string Name, int X, int Y, int w, int h);
        
        /// <summary>
        /// ImportMemPage takes a name and returns a short.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(256)]
        short ImportMemPage([MarshalAs(UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// RemoveMemPage takes a single name. RemoveAllMemPages takes no argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(257)]
        short RemoveMemPage([MarshalAs(UnmanagedType.BStr)] string Name);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(258)]
        short RemoveAllMemPages();
        
        /// <summary>
        /// The source page is a short and the stored page's name is a string.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(259)]
        short StoreMemPage(short Page, [MarshalAs(UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// EndSideBySideView takes no arguments and returns a short.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(260)]
        short EndSideBySideView();
        
        /// <summary>
        /// Two entry points exist for this view. StartSideBySideView2 fixes the column and row
        /// counts. EndSideBySideView leaves the view either one starts.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(261)]
        short StartSideBySideView();
        
        /// <summary>
        /// The column and row counts are both shorts.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(262)]
        short StartSideBySideView2(short pageColCount, short pageRowCount);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(263)]
        short GetMemPageIndex([MarshalAs(UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// PrintMemPages takes a short start and end page, the same shape as PrintPages.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(264)]
        short PrintMemPages(short StartPage, short EndPage);
        
        /// <summary>
        /// RemoveDocument and LoadMemDocument both take no arguments and both return shorts.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(265)]
        short RemoveDocument();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(266)]
        short LoadMemDocument();
        
        /// <summary>
        /// The mem page to add is chosen by name, and the result is a short.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(267)]
        short AddMemPageToDoc([MarshalAs(UnmanagedType.BStr)] string Name);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(268)]
        void Preview2();
        
        /// <summary>
        /// DispId -552 is the standard OLE dispatch ID for a control's About box, so this member
        /// maps to that standard entry rather than to one of the numbered IDs above.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-552)]
        void AboutBox();
    }
}
