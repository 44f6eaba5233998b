/*
 * Puts the ViewPro control on a Windows Forms form and exposes its members as ordinary .NET
 * properties, methods and events. Every property and method calls Ocx, which hands back the
 * _DViewPro interface that AttachInterfaces stored, or throws while there is none. On Windows,
 * AxHost creates the COM control and calls AttachInterfaces and CreateSink, the latter connecting
 * the event multicaster to the control. When noCom is true, the constructor calls AttachInterfaces
 * itself so the control is created from its ProgId. In that case the overrides at the end send
 * AxHost members that would throw to Control's own code instead.
 */
using System;
using System.Collections.Generic;
using System.Reflection;
using System.Reflection.Emit;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AxVIEWPR32Lib
{
    /// <summary>
    /// Windows Forms host of the ViewPro print/preview control. Each property and method below
    /// forwards to the control's _DViewPro interface, and AxViewProEventMulticaster relays the
    /// control's events to the events declared here.
    /// </summary>
    [AxHost.Clsid("{9628d783-df15-11cf-8261-444553540000}")]
    [System.ComponentModel.DesignTimeVisible(true)]
    [System.ComponentModel.DefaultEvent("Error")]
    public class AxViewPro : AxHost
    {
        #region AxViewPro Private Data

        /// <summary>
        /// AxHost creates the control through COM on Windows only. Elsewhere (Mono on Linux) it
        /// creates none and its CreateHandle throws, so the control is made from its ProgId.
        /// </summary>
        static readonly bool noCom = Environment.OSVersion.Platform != PlatformID.Win32NT;

        const string progId = "VIEWPR32.ViewProCtrl.1";

        /// <summary>
        /// Null until AttachInterfaces stores the control; Ocx checks it before every property and
        /// method call.
        /// </summary>
        VIEWPR32Lib._DViewPro ocx;
        AxViewProEventMulticaster eventMulticaster;
        /// <summary>
        /// Assigned only when CreateSink connects successfully; DetachSink disconnects through it.
        /// </summary>
        AxHost.ConnectionPointCookie cookie;

        #endregion

        #region AxViewPro Constructor

        /// <summary>
        /// The GUID string is the same CLSID the Clsid attribute names; on Windows AxHost uses it
        /// to create the COM control.
        /// </summary>
        public AxViewPro() : base("9628d783-df15-11cf-8261-444553540000")
        {
            // Without COM, AxHost creates no control and so never calls AttachInterfaces. Calling
            // it here is what makes ocx non-null; otherwise every member would throw through Ocx.
            if (noCom)
            {
                this.AttachInterfaces();
            }
        }

        #endregion

        #region AxViewPro Properties

        /// <summary>
        /// The name and kind passed to Ocx are used only in the exception it throws when no control
        /// is attached. The value itself goes straight to the interface with no check or conversion
        /// here, and the same holds for every forwarding member below.
        /// </summary>
        [DispId(1)]
        public virtual VIEWPR32Lib.enumAction Action
        {
            get { return this.Ocx("Action", ActiveXInvokeKind.PropertyGet).Action; }
            set { this.Ocx("Action", ActiveXInvokeKind.PropertySet).Action = value; }
        }

        [DispId(2)]
        public virtual int CurrentX
        {
            get { return this.Ocx("CurrentX", ActiveXInvokeKind.PropertyGet).CurrentX; }
            set { this.Ocx("CurrentX", ActiveXInvokeKind.PropertySet).CurrentX = value; }
        }

        [DispId(3)]
        public virtual int CurrentY
        {
            get { return this.Ocx("CurrentY", ActiveXInvokeKind.PropertyGet).CurrentY; }
            set { this.Ocx("CurrentY", ActiveXInvokeKind.PropertySet).CurrentY = value; }
        }

        /// <summary>
        /// Setting Text draws it on the page, so it overrides Control.Text and goes to the control.
        /// </summary>
        [DispId(4)]
        public override string Text
        {
            // Neither accessor calls base.Text, so Control's own stored text and its TextChanged
            // notification are left untouched; reading returns whatever the control reports.
            get { return this.Ocx("Text", ActiveXInvokeKind.PropertyGet).Text; }
            set { this.Ocx("Text", ActiveXInvokeKind.PropertySet).Text = value; }
        }

        [DispId(5)]
        public virtual VIEWPR32Lib.enumFontName FontName
        {
            get { return this.Ocx("FontName", ActiveXInvokeKind.PropertyGet).FontName; }
            set { this.Ocx("FontName", ActiveXInvokeKind.PropertySet).FontName = value; }
        }

        [DispId(6)]
        public virtual short FontSize
        {
            get { return this.Ocx("FontSize", ActiveXInvokeKind.PropertyGet).FontSize; }
            set { this.Ocx("FontSize", ActiveXInvokeKind.PropertySet).FontSize = value; }
        }

        [DispId(7)]
        public virtual bool FontBold
        {
            get { return this.Ocx("FontBold", ActiveXInvokeKind.PropertyGet).FontBold; }
            set { this.Ocx("FontBold", ActiveXInvokeKind.PropertySet).FontBold = value; }
        }

        [DispId(8)]
        public virtual bool FontItalic
        {
            get { return this.Ocx("FontItalic", ActiveXInvokeKind.PropertyGet).FontItalic; }
            set { this.Ocx("FontItalic", ActiveXInvokeKind.PropertySet).FontItalic = value; }
        }

        [DispId(9)]
        public virtual string CalcTextWidth
        {
            get { return this.Ocx("CalcTextWidth", ActiveXInvokeKind.PropertyGet).CalcTextWidth; }
            set { this.Ocx("CalcTextWidth", ActiveXInvokeKind.PropertySet).CalcTextWidth = value; }
        }

        [DispId(10)]
        public virtual int ObjectWidth
        {
            get { return this.Ocx("ObjectWidth", ActiveXInvokeKind.PropertyGet).ObjectWidth; }
            set { this.Ocx("ObjectWidth", ActiveXInvokeKind.PropertySet).ObjectWidth = value; }
        }

        [DispId(11)]
        public virtual int ObjectHeight
        {
            get { return this.Ocx("ObjectHeight", ActiveXInvokeKind.PropertyGet).ObjectHeight; }
            set { this.Ocx("ObjectHeight", ActiveXInvokeKind.PropertySet).ObjectHeight = value; }
        }

        [DispId(12)]
        public virtual VIEWPR32Lib.enumOrientation Orientation
        {
            get { return this.Ocx("Orientation", ActiveXInvokeKind.PropertyGet).Orientation; }
            set { this.Ocx("Orientation", ActiveXInvokeKind.PropertySet).Orientation = value; }
        }

        [DispId(13)]
        public virtual VIEWPR32Lib.enumPageSize PageSize
        {
            get { return this.Ocx("PageSize", ActiveXInvokeKind.PropertyGet).PageSize; }
            set { this.Ocx("PageSize", ActiveXInvokeKind.PropertySet).PageSize = value; }
        }

        [DispId(14)]
        public virtual int PageWidth
        {
            get { return this.Ocx("PageWidth", ActiveXInvokeKind.PropertyGet).PageWidth; }
            set { this.Ocx("PageWidth", ActiveXInvokeKind.PropertySet).PageWidth = value; }
        }

        [DispId(15)]
        public virtual int PageHeight
        {
            get { return this.Ocx("PageHeight", ActiveXInvokeKind.PropertyGet).PageHeight; }
            set { this.Ocx("PageHeight", ActiveXInvokeKind.PropertySet).PageHeight = value; }
        }

        [DispId(16)]
        public virtual int MarginLeft
        {
            get { return this.Ocx("MarginLeft", ActiveXInvokeKind.PropertyGet).MarginLeft; }
            set { this.Ocx("MarginLeft", ActiveXInvokeKind.PropertySet).MarginLeft = value; }
        }

        [DispId(17)]
        public virtual int MarginTop
        {
            get { return this.Ocx("MarginTop", ActiveXInvokeKind.PropertyGet).MarginTop; }
            set { this.Ocx("MarginTop", ActiveXInvokeKind.PropertySet).MarginTop = value; }
        }

        [DispId(18)]
        public virtual int MarginRight
        {
            get { return this.Ocx("MarginRight", ActiveXInvokeKind.PropertyGet).MarginRight; }
            set { this.Ocx("MarginRight", ActiveXInvokeKind.PropertySet).MarginRight = value; }
        }

        [DispId(19)]
        public virtual int MarginBottom
        {
            get { return this.Ocx("MarginBottom", ActiveXInvokeKind.PropertyGet).MarginBottom; }
            set { this.Ocx("MarginBottom", ActiveXInvokeKind.PropertySet).MarginBottom = value; }
        }

        [DispId(20)]
        public virtual int ObjectMarginHorz
        {
            get { return this.Ocx("ObjectMarginHorz", ActiveXInvokeKind.PropertyGet).ObjectMarginHorz; }
            set { this.Ocx("ObjectMarginHorz", ActiveXInvokeKind.PropertySet).ObjectMarginHorz = value; }
        }

        [DispId(21)]
        public virtual int ObjectMarginVert
        {
            get { return this.Ocx("ObjectMarginVert", ActiveXInvokeKind.PropertyGet).ObjectMarginVert; }
            set { this.Ocx("ObjectMarginVert", ActiveXInvokeKind.PropertySet).ObjectMarginVert = value; }
        }

        [DispId(22)]
        public virtual short TextAngle
        {
            get { return this.Ocx("TextAngle", ActiveXInvokeKind.PropertyGet).TextAngle; }
            set { this.Ocx("TextAngle", ActiveXInvokeKind.PropertySet).TextAngle = value; }
        }

        [DispId(23)]
        public virtual VIEWPR32Lib.enumPenStyle PenStyle
        {
            get { return this.Ocx("PenStyle", ActiveXInvokeKind.PropertyGet).PenStyle; }
            set { this.Ocx("PenStyle", ActiveXInvokeKind.PropertySet).PenStyle = value; }
        }

        /// <summary>
        /// A COM control takes an OLE picture; the ProgId stand-in takes the Image itself.
        /// </summary>
        [DispId(24)]
        public virtual System.Drawing.Image Picture
        {
            get { object p = this.Ocx("Picture", ActiveXInvokeKind.PropertyGet).Picture; return noCom ? (System.Drawing.Image)p : GetPictureFromIPictureDisp(p); }
            set { this.Ocx("Picture", ActiveXInvokeKind.PropertySet).Picture = noCom ? value : GetIPictureDispFromPicture(value); }
        }

        [DispId(25)]
        public virtual VIEWPR32Lib.enumPrintDialog PrintDialog
        {
            get { return this.Ocx("PrintDialog", ActiveXInvokeKind.PropertyGet).PrintDialog; }
            set { this.Ocx("PrintDialog", ActiveXInvokeKind.PropertySet).PrintDialog = value; }
        }

        [DispId(26)]
        public virtual short CurrentPage
        {
            get { return this.Ocx("CurrentPage", ActiveXInvokeKind.PropertyGet).CurrentPage; }
            set { this.Ocx("CurrentPage", ActiveXInvokeKind.PropertySet).CurrentPage = value; }
        }

        [DispId(27)]
        public virtual short TotalPages
        {
            // There is no setter, so callers can only read the count the control reports.
            get { return this.Ocx("TotalPages", ActiveXInvokeKind.PropertyGet).TotalPages; }
        }

        [DispId(28)]
        public virtual short Zoom
        {
            get { return this.Ocx("Zoom", ActiveXInvokeKind.PropertyGet).Zoom; }
            set { this.Ocx("Zoom", ActiveXInvokeKind.PropertySet).Zoom = value; }
        }

        [DispId(29)]
        public virtual string Table
        {
            get { return this.Ocx("Table", ActiveXInvokeKind.PropertyGet).Table; }
            set { this.Ocx("Table", ActiveXInvokeKind.PropertySet).Table = value; }
        }

        [DispId(30)]
        public virtual string TableFormat
        {
            get { return this.Ocx("TableFormat", ActiveXInvokeKind.PropertyGet).TableFormat; }
            set { this.Ocx("TableFormat", ActiveXInvokeKind.PropertySet).TableFormat = value; }
        }

        [DispId(31)]
        public virtual string Footer
        {
            get { return this.Ocx("Footer", ActiveXInvokeKind.PropertyGet).Footer; }
            set { this.Ocx("Footer", ActiveXInvokeKind.PropertySet).Footer = value; }
        }

        [DispId(32)]
        public virtual VIEWPR32Lib.enumObjectAlign ObjectAlign
        {
            get { return this.Ocx("ObjectAlign", ActiveXInvokeKind.PropertyGet).ObjectAlign; }
            set { this.Ocx("ObjectAlign", ActiveXInvokeKind.PropertySet).ObjectAlign = value; }
        }

        #endregion

        #region AxViewPro Methods

        [DispId(122)]
        public virtual short StartDoc()
        {
            // The short the control returns is passed back unchanged and is never checked here;
            // callers must inspect it themselves.
            return this.Ocx("StartDoc", ActiveXInvokeKind.MethodInvoke).StartDoc();
        }

        [DispId(123)]
        public virtual short EndDoc()
        {
            return this.Ocx("EndDoc", ActiveXInvokeKind.MethodInvoke).EndDoc();
        }

        [DispId(124)]
        public virtual short NewPage()
        {
            return this.Ocx("NewPage", ActiveXInvokeKind.MethodInvoke).NewPage();
        }

        [DispId(137)]
        public virtual short PrintPages(short startPage, short endPage)
        {
            return this.Ocx("PrintPages", ActiveXInvokeKind.MethodInvoke).PrintPages(startPage, endPage);
        }

        [DispId(146)]
        public virtual short DrawRectangle2(int x, int y, int w, int h)
        {
            return this.Ocx("DrawRectangle2", ActiveXInvokeKind.MethodInvoke).DrawRectangle2(x, y, w, h);
        }

        [DispId(151)]
        public virtual void SetCustomFontName(string fontName)
        {
            this.Ocx("SetCustomFontName", ActiveXInvokeKind.MethodInvoke).SetCustomFontName(fontName);
        }

        [DispId(154)]
        public virtual short StartOverlay(short page)
        {
            return this.Ocx("StartOverlay", ActiveXInvokeKind.MethodInvoke).StartOverlay(page);
        }

        [DispId(155)]
        public virtual short EndOverlay()
        {
            return this.Ocx("EndOverlay", ActiveXInvokeKind.MethodInvoke).EndOverlay();
        }

        [DispId(170)]
        public virtual short ShowPage(short page)
        {
            return this.Ocx("ShowPage", ActiveXInvokeKind.MethodInvoke).ShowPage(page);
        }

        /// <summary>
        /// Like the COM wrapper it stands for, a member used before the control exists throws.
        /// </summary>
        VIEWPR32Lib._DViewPro Ocx(string member, ActiveXInvokeKind kind)
        {
            if ((this.ocx == null))
            {
                // The exception carries the member name and kind, so its message tells which call
                // came while no control was attached, whether before AttachInterfaces ran or after
                // it failed.
                throw new AxHost.InvalidActiveXStateException(member, kind);
            }
            return this.ocx;
        }

        #endregion

        #region AxViewPro Events

        /// <summary>
        /// These handler types are the ones in AxVIEWPR32Lib and take a sender and an event object.
        /// The same-named delegates of VIEWPR32Lib, which take the raw event values, are not
        /// imported into this file.
        /// </summary>
        public event _DViewProEvents_ErrorEventHandler Error;
        public event _DViewProEvents_NewParagraphLineEventHandler NewParagraphLine;
        public event _DViewProEvents_NewTableCellAfterEventHandler NewTableCellAfter;
        public event _DViewProEvents_NewTableCellEventHandler NewTableCell;
        public event _DViewProEvents_NewPolyPointEventHandler NewPolyPoint;
        /// <summary>
        /// Control events that carry no values use plain EventHandler, so their handlers receive
        /// only an EventArgs.
        /// </summary>
        public event EventHandler NewPrintJob;
        public event EventHandler NewPrintJobAfter;
        public event _DViewProEvents_NewPrintPageEventHandler NewPrintPage;
        public event _DViewProEvents_NewPrintPageAfterEventHandler NewPrintPageAfter;
        public event _DViewProEvents_MouseEventEventHandler MouseEvent;
        public event _DViewProEvents_NewPageBeforeEventHandler NewPageBefore;
        public event _DViewProEvents_NewPageAfterEventHandler NewPageAfter;
        public event _DViewProEvents_NewLineRTFEventHandler NewLineRTF;
        public event _DViewProEvents_NewTableCellRTFEventHandler NewTableCellRTF;
        public event _DViewProEvents_ScriptMessageEventHandler ScriptMessage;
        public event _DViewProEvents_ObjectPositionAfterEventHandler ObjectPositionAfter;
        public event EventHandler PrintAbort;
        public event _DViewProEvents_PrintDialogAfterEventHandler PrintDialogAfter;
        public event _DViewProEvents_NewObjectEventHandler NewObject;
        public event _DViewProEvents_NewObjectAfterEventHandler NewObjectAfter;
        public event EventHandler UpdateDocument;
        public event _DViewProEvents_DragAndDropMouseUpEventHandler DragAndDropMouseUp;
        public event _DViewProEvents_NewFontEventHandler NewFont;

        /// <summary>
        /// Called with the sender and event object to relay; when no handler is attached the event
        /// is dropped silently. Each RaiseOn method below follows this same pattern for its own
        /// event.
        /// </summary>
        internal void RaiseOnError(object sender, _DViewProEvents_ErrorEvent e)
        {
            if ((this.Error != null))
            {
                this.Error(sender, e);
            }
        }

        internal void RaiseOnNewParagraphLine(object sender, _DViewProEvents_NewParagraphLineEvent e)
        {
            if ((this.NewParagraphLine != null))
            {
                this.NewParagraphLine(sender, e);
            }
        }

        internal void RaiseOnNewTableCellAfter(object sender, _DViewProEvents_NewTableCellAfterEvent e)
        {
            if ((this.NewTableCellAfter != null))
            {
                this.NewTableCellAfter(sender, e);
            }
        }

        internal void RaiseOnNewTableCell(object sender, _DViewProEvents_NewTableCellEvent e)
        {
            if ((this.NewTableCell != null))
            {
                this.NewTableCell(sender, e);
            }
        }

        internal void RaiseOnNewPolyPoint(object sender, _DViewProEvents_NewPolyPointEvent e)
        {
            if ((this.NewPolyPoint != null))
            {
                this.NewPolyPoint(sender, e);
            }
        }

        internal void RaiseOnNewPrintJob(object sender, EventArgs e)
        {
            if ((this.NewPrintJob != null))
            {
                this.NewPrintJob(sender, e);
            }
        }

        internal void RaiseOnNewPrintJobAfter(object sender, EventArgs e)
        {
            if ((this.NewPrintJobAfter != null))
            {
                this.NewPrintJobAfter(sender, e);
            }
        }

        internal void RaiseOnNewPrintPage(object sender, _DViewProEvents_NewPrintPageEvent e)
        {
            if ((this.NewPrintPage != null))
            {
                this.NewPrintPage(sender, e);
            }
        }

        internal void RaiseOnNewPrintPageAfter(object sender, _DViewProEvents_NewPrintPageAfterEvent e)
        {
            if ((this.NewPrintPageAfter != null))
            {
                this.NewPrintPageAfter(sender, e);
            }
        }

        internal void RaiseOnMouseEvent(object sender, _DViewProEvents_MouseEventEvent e)
        {
            if ((this.MouseEvent != null))
            {
                this.MouseEvent(sender, e);
            }
        }

        internal void RaiseOnNewPageBefore(object sender, _DViewProEvents_NewPageBeforeEvent e)
        {
            if ((this.NewPageBefore != null))
            {
                this.NewPageBefore(sender, e);
            }
        }

        internal void RaiseOnNewPageAfter(object sender, _DViewProEvents_NewPageAfterEvent e)
        {
            if ((this.NewPageAfter != null))
            {
                this.NewPageAfter(sender, e);
            }
        }

        internal void RaiseOnNewLineRTF(object sender, _DViewProEvents_NewLineRTFEvent e)
        {
            if ((this.NewLineRTF != null))
            {
                this.NewLineRTF(sender, e);
            }
        }

        internal void RaiseOnNewTableCellRTF(object sender, _DViewProEvents_NewTableCellRTFEvent e)
        {
            if ((this.NewTableCellRTF != null))
            {
                this.NewTableCellRTF(sender, e);
            }
        }

        internal void RaiseOnScriptMessage(object sender, _DViewProEvents_ScriptMessageEvent e)
        {
            if ((this.ScriptMessage != null))
            {
                this.ScriptMessage(sender, e);
            }
        }

        internal void RaiseOnObjectPositionAfter(object sender, _DViewProEvents_ObjectPositionAfterEvent e)
        {
            if ((this.ObjectPositionAfter != null))
            {
                this.ObjectPositionAfter(sender, e);
            }
        }

        internal void RaiseOnPrintAbort(object sender, EventArgs e)
        {
            if ((this.PrintAbort != null))
            {
                this.PrintAbort(sender, e);
            }
        }

        internal void RaiseOnPrintDialogAfter(object sender, _DViewProEvents_PrintDialogAfterEvent e)
        {
            if ((this.PrintDialogAfter != null))
            {
                this.PrintDialogAfter(sender, e);
            }
        }

        internal void RaiseOnNewObject(object sender, _DViewProEvents_NewObjectEvent e)
        {
            if ((this.NewObject != null))
            {
                this.NewObject(sender, e);
            }
        }

        internal void RaiseOnNewObjectAfter(object sender, _DViewProEvents_NewObjectAfterEvent e)
        {
            if ((this.NewObjectAfter != null))
            {
                this.NewObjectAfter(sender, e);
            }
        }

        internal void RaiseOnUpdateDocument(object sender, EventArgs e)
        {
            if ((this.UpdateDocument != null))
            {
                this.UpdateDocument(sender, e);
            }
        }

        internal void RaiseOnDragAndDropMouseUp(object sender, _DViewProEvents_DragAndDropMouseUpEvent e)
        {
            if ((this.DragAndDropMouseUp != null))
            {
                this.DragAndDropMouseUp(sender, e);
            }
        }

        internal void RaiseOnNewFont(object sender, _DViewProEvents_NewFontEvent e)
        {
            if ((this.NewFont != null))
            {
                this.NewFont(sender, e);
            }
        }

        #endregion

        #region AxHost Overrides

        /// <summary>
        /// The multicaster receives calls on the control's _DViewProEvents interface, and the
        /// cookie records the connection so DetachSink can undo it. Any exception is swallowed, so
        /// the control still works but raises no events, and cookie keeps its previous value (null
        /// the first time).
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxViewProEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(VIEWPR32Lib._DViewProEvents));
            }
            catch (Exception)
            {
            }
        }

        protected override void DetachSink()
        {
            try
            {
                // If the cookie was never assigned, the NullReferenceException lands in the same
                // empty catch, so detaching does not throw.
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this once it has created the COM control. Without COM the constructor calls
        /// it, and the control comes from Interaction.CreateObject, which under Mono makes the
        /// class that carries the ProgId, found in the assemblies beside this one or the program.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // GetOcx returns the object AxHost created. A null object casts to null, and an
                // object lacking _DViewPro throws an InvalidCastException that is swallowed, so
                // ocx is left null in both cases.
                this.ocx = ((VIEWPR32Lib._DViewPro)(this.GetOcx()));
            }
            catch (Exception)
            {
            }
            // The fallback is tried only without COM. On Windows a null ocx stays null, and every
            // member then throws through Ocx.
            if (this.ocx == null && noCom)
            {
                // This call is outside the try. If no class carries the ProgId, or the class found
                // does not implement _DViewPro, the exception propagates out of the constructor.
                this.ocx = ((VIEWPR32Lib._DViewPro)(Microsoft.VisualBasic.Interaction.CreateObject(progId)));
            }
        }

        #endregion

        #region Without COM

        // Mono's AxHost throws from CreateHandle, and from SetVisibleCore, ProcessMnemonic,
        // PreProcessMessage and IsInputChar, which a form calls when it shows or hides the control
        // or handles a key. Without COM these run Control's own implementation instead. C# can only
        // reach it through AxHost's override, so a direct (non-virtual) call to it is emitted.

        delegate bool MessageHandler(ref Message msg);

        /// <summary>
        /// Shared by all instances and keyed only by method name, so each name must always be
        /// requested with the same delegate type. The lock makes the lookup and the add one step
        /// across threads.
        /// </summary>
        static readonly Dictionary<string, DynamicMethod> controlMembers = new Dictionary<string, DynamicMethod>();

        /// <summary>
        /// Returns a delegate of type T that runs Control's own implementation of the named member
        /// on this instance. The dynamic method takes this AxViewPro first and then T's parameters.
        /// For PreProcessMessage with MessageHandler it is bool (AxViewPro, ref Message), and the
        /// lookup on Control uses only (ref Message).
        /// </summary>
        T ControlMember<T>(string name) where T : class
        {
            DynamicMethod call;
            lock (controlMembers)
            {
                if (!controlMembers.TryGetValue(name, out call))
                {
                    // T's Invoke supplies the parameter and return types, so T must be a delegate
                    // whose signature matches the Control member.
                    MethodInfo invoke = typeof(T).GetMethod("Invoke");
                    List<Type> types = new List<Type> { typeof(AxViewPro) };
                    foreach (ParameterInfo p in invoke.GetParameters())
                    {
                        types.Add(p.ParameterType);
                    }
                    // GetRange drops the leading AxViewPro so the lookup matches Control's own
                    // parameter list. NonPublic is needed because all these members except
                    // PreProcessMessage are protected. If nothing matches, member is null and the
                    // Emit of the call below throws.
                    MethodInfo member = typeof(Control).GetMethod(name, BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic, null, types.GetRange(1, types.Count - 1).ToArray(), null);
                    // The method is owned by AxViewPro with visibility checks skipped, so its body
                    // may call protected members of Control.
                    call = new DynamicMethod(name, invoke.ReturnType, types.ToArray(), typeof(AxViewPro), true);
                    ILGenerator il = call.GetILGenerator();
                    for (short i = 0; i < types.Count; i++)
                    {
                        // Argument 0 is this, and the rest pass through unchanged, including the
                        // ref Message, which stays a reference.
                        il.Emit(OpCodes.Ldarg, i);
                    }
                    // OpCodes.Call, not Callvirt, runs exactly Control's method. A virtual call
                    // would dispatch back to AxViewPro's override and recurse without end.
                    il.Emit(OpCodes.Call, member);
                    il.Emit(OpCodes.Ret);
                    controlMembers[name] = call;
                }
            }
            // Binding this as the first argument leaves a delegate with T's signature. The IL is
            // built once per name, but a new delegate is created on every call.
            return (T)(object)call.CreateDelegate(typeof(T), this);
        }

        /// <summary>
        /// On Windows AxHost's own handling runs; without COM the control gets an ordinary window
        /// from Control instead.
        /// </summary>
        protected override void CreateHandle()
        {
            if (noCom)
            {
                this.ControlMember<Action>("CreateHandle")();
            }
            else
            {
                base.CreateHandle();
            }
        }

        /// <summary>
        /// Same split as CreateHandle, with the value forwarded either way, so showing and hiding
        /// still work without COM.
        /// </summary>
        protected override void SetVisibleCore(bool value)
        {
            if (noCom)
            {
                this.ControlMember<Action<bool>>("SetVisibleCore")(value);
            }
            else
            {
                base.SetVisibleCore(value);
            }
        }

        protected override bool ProcessMnemonic(char charCode)
        {
            return noCom ? this.ControlMember<Func<char, bool>>("ProcessMnemonic")(charCode) : base.ProcessMnemonic(charCode);
        }

        /// <summary>
        /// msg is passed by reference on both paths, so any change Control makes to it reaches the
        /// caller. MessageHandler exists because Func cannot take a ref parameter.
        /// </summary>
        public override bool PreProcessMessage(ref Message msg)
        {
            return noCom ? this.ControlMember<MessageHandler>("PreProcessMessage")(ref msg) : base.PreProcessMessage(ref msg);
        }

        /// <summary>
        /// As with ProcessMnemonic, the result comes straight from whichever implementation runs.
        /// </summary>
        protected override bool IsInputChar(char charCode)
        {
            return noCom ? this.ControlMember<Func<char, bool>>("IsInputChar")(charCode) : base.IsInputChar(charCode);
        }

        #endregion
    }
}
