// Stand-in for the ViewPro print/preview ActiveX control, which cannot be had here (no COM, no
// OCX). AxViewPro makes it by its ProgId where AxHost creates no control. It keeps the document as
// pages of drawn items (text, table rows, footers, rectangles, pictures) with their position and
// font, measures text with System.Drawing, and for preview and print writes the pages' items as
// text lines to standard output instead of showing or printing them.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;
using VIEWPR32Lib;

namespace ViewProStandIn
{
    [ProgId("VIEWPR32.ViewProCtrl.1"), ClassInterface(ClassInterfaceType.None)]
    public class ViewPro : _DViewPro
    {
        List<List<string>> pages = new List<List<string>> { new List<string>() };
        int drawPage, shownPage;
        enumAction action;
        string text = "", measured = "", table = "", footer = "", customFontName = "";
        object picture;

        public ViewPro()
        {
            FontSize = 10;
            PageSize = enumPageSize.PaperLetter;
            PageWidth = 12240;
            PageHeight = 15840;
            MarginLeft = MarginTop = MarginRight = MarginBottom = 720;
            Zoom = 100;
        }

        public int CurrentX { get; set; }
        public int CurrentY { get; set; }
        public enumFontName FontName { get; set; }
        public short FontSize { get; set; }
        public bool FontBold { get; set; }
        public bool FontItalic { get; set; }
        public int ObjectWidth { get; set; }
        public int ObjectHeight { get; set; }
        public enumOrientation Orientation { get; set; }
        public enumPageSize PageSize { get; set; }
        public int PageWidth { get; set; }
        public int PageHeight { get; set; }
        public int MarginLeft { get; set; }
        public int MarginTop { get; set; }
        public int MarginRight { get; set; }
        public int MarginBottom { get; set; }
        public int ObjectMarginHorz { get; set; }
        public int ObjectMarginVert { get; set; }
        public short TextAngle { get; set; }
        public enumPenStyle PenStyle { get; set; }
        public enumPrintDialog PrintDialog { get; set; }
        public short CurrentPage { get; set; }
        public short Zoom { get; set; }
        public string TableFormat { get; set; }
        public enumObjectAlign ObjectAlign { get; set; }

        public short TotalPages
        {
            get { return (short)pages.Count; }
        }

        /// <summary>Preview shows the page chosen by ShowPage; print prints every page.</summary>
        public enumAction Action
        {
            get { return action; }
            set
            {
                action = value;
                if (value == enumAction.Preview)
                    Write("preview", shownPage + 1, shownPage + 1);
                else if (value == enumAction.Print || value == enumAction.ChoosePrinterAndPrint)
                    Write("print", 1, pages.Count);
            }
        }

        /// <summary>Draws the text at CurrentX/CurrentY with the current font.</summary>
        public string Text
        {
            get { return text; }
            set { text = value; Draw("text", value); }
        }

        /// <summary>Measures the text with the current font into ObjectWidth, in twips; empty text is 0 wide whatever the font.</summary>
        public string CalcTextWidth
        {
            get { return measured; }
            set
            {
                measured = value;
                if (string.IsNullOrEmpty(value))
                {
                    ObjectWidth = 0;
                    return;
                }
                using (Bitmap bitmap = new Bitmap(1, 1))
                using (Graphics g = Graphics.FromImage(bitmap))
                using (Font font = new Font(FontFamilyName(), FontSize, (FontBold ? FontStyle.Bold : 0) | (FontItalic ? FontStyle.Italic : 0)))
                {
                    g.PageUnit = GraphicsUnit.Point;
                    ObjectWidth = (int)Math.Round(g.MeasureString(value, font, PointF.Empty, StringFormat.GenericTypographic).Width * 20);
                }
            }
        }

        /// <summary>Draws one table row; "|" separates the cells, TableFormat gives their widths.</summary>
        public string Table
        {
            get { return table; }
            set { table = value; Draw("table format=" + TableFormat, value); }
        }

        public string Footer
        {
            get { return footer; }
            set { footer = value; Draw("footer align=" + ObjectAlign, value); }
        }

        /// <summary>Draws the picture at CurrentX/CurrentY, ObjectWidth by ObjectHeight.</summary>
        public object Picture
        {
            get { return picture; }
            set
            {
                picture = value;
                Image image = value as Image;
                pages[drawPage].Add(string.Format("picture x={0} y={1} w={2} h={3}: {4}x{5} pixels", CurrentX, CurrentY, ObjectWidth, ObjectHeight, image == null ? 0 : image.Width, image == null ? 0 : image.Height));
            }
        }

        public short StartDoc()
        {
            pages = new List<List<string>> { new List<string>() };
            drawPage = shownPage = 0;
            CurrentX = CurrentY = 0;
            return 0;
        }

        public short EndDoc()
        {
            return 0;
        }

        public short NewPage()
        {
            pages.Add(new List<string>());
            drawPage = pages.Count - 1;
            CurrentX = CurrentY = 0;
            return 0;
        }

        public short PrintPages(short StartPage, short EndPage)
        {
            Write("print", StartPage, EndPage);
            return 0;
        }

        public short DrawRectangle2(int X, int Y, int w, int h)
        {
            pages[drawPage].Add(string.Format("rectangle x={0} y={1} w={2} h={3} pen={4}", X, Y, w, h, PenStyle));
            return 0;
        }

        public void SetCustomFontName(string FontName)
        {
            customFontName = FontName;
        }

        /// <summary>Drawing goes to the given page until EndOverlay.</summary>
        public short StartOverlay(short Page)
        {
            drawPage = Math.Max(0, Math.Min(Page, pages.Count) - 1);
            return 0;
        }

        public short EndOverlay()
        {
            drawPage = pages.Count - 1;
            return 0;
        }

        public short ShowPage(short Page)
        {
            shownPage = Math.Max(0, Math.Min(Page, pages.Count) - 1);
            return 0;
        }

        /// <summary>FontCustom is the SetCustomFontName font; the others are named as the enum is.</summary>
        string FontFamilyName()
        {
            if (FontName == enumFontName.FontCustom)
                return customFontName;
            if (FontName == enumFontName.FontNone)
                return FontFamily.GenericSansSerif.Name;
            return Regex.Replace(FontName.ToString().Substring(4), "(?<=[a-z])(?=[A-Z])|(?<=[A-Z])(?=[A-Z][a-z])", " ");
        }

        void Draw(string kind, string value)
        {
            pages[drawPage].Add(string.Format("{0} x={1} y={2} font=\"{3}\" {4}pt{5}{6}{7}: {8}", kind, CurrentX, CurrentY, FontFamilyName(), FontSize,
                FontBold ? " bold" : "", FontItalic ? " italic" : "", TextAngle != 0 ? " angle=" + TextAngle : "", value));
        }

        void Write(string kind, int first, int last)
        {
            for (int page = Math.Max(first, 1); page <= Math.Min(last, pages.Count); page++)
            {
                Console.WriteLine("ViewPro {0} page {1} of {2}", kind, page, pages.Count);
                foreach (string item in pages[page - 1])
                    Console.WriteLine("  " + item);
            }
        }

        #region The control's other members: AxViewPro calls none of them

        static NotSupportedException NotCalled()
        {
            return new NotSupportedException("The ViewPro stand-in has only the members AxViewPro calls.");
        }

        short _DViewPro.DrawPixel() { throw NotCalled(); }
        short _DViewPro.DrawLine(int X, int Y) { throw NotCalled(); }
        short _DViewPro.DrawLine2(int x1, int y1, int x2, int y2) { throw NotCalled(); }
        short _DViewPro.DrawRectangle(int X, int Y) { throw NotCalled(); }
        short _DViewPro.DrawEllipse(int X, int Y) { throw NotCalled(); }
        short _DViewPro.DrawRoundRect(int x2, int y2, int x3, int y3) { throw NotCalled(); }
        short _DViewPro.DrawArc(int x2, int y2, int x3, int y3, int x4, int y4) { throw NotCalled(); }
        short _DViewPro.DrawChord(int x2, int y2, int x3, int y3, int x4, int y4) { throw NotCalled(); }
        short _DViewPro.DrawPie(int x2, int y2, int x3, int y3, int x4, int y4) { throw NotCalled(); }
        short _DViewPro.DrawCircle(int radius) { throw NotCalled(); }
        short _DViewPro.DrawText(int X, int Y, string Text) { throw NotCalled(); }
        short _DViewPro.DrawPicture(string Filename, int X, int Y, int w, int h) { throw NotCalled(); }
        void _DViewPro.SetScrollPosition(short Bar, short Pos) { throw NotCalled(); }
        short _DViewPro.GetScrollPosition(short Bar) { throw NotCalled(); }
        bool _DViewPro.SaveDocument(string FilePath) { throw NotCalled(); }
        short _DViewPro.LoadDocument(string FilePath) { throw NotCalled(); }
        short _DViewPro.ExportPage(string FilePath, short Page) { throw NotCalled(); }
        short _DViewPro.ImportPage(string FilePath) { throw NotCalled(); }
        short _DViewPro.DrawCircle2(int X, int Y, int radius) { throw NotCalled(); }
        short _DViewPro.DrawEllipse2(int X, int Y, int w, int h) { throw NotCalled(); }
        short _DViewPro.DrawRoundRect2(int X, int Y, int w, int h, int w2, int h2) { throw NotCalled(); }
        short _DViewPro.KillPrintJob() { throw NotCalled(); }
        void _DViewPro.SetPalettePicture(string Filename) { throw NotCalled(); }
        void _DViewPro.ConvertWmfToBmp(string InputFile, string OutputFile, short w, short h, short ColorBits) { throw NotCalled(); }
        void _DViewPro.PageToClient(int X, int Y) { throw NotCalled(); }
        void _DViewPro.ClientToPage(int X, int Y) { throw NotCalled(); }
        short _DViewPro.CaptureScreen(short Flag) { throw NotCalled(); }
        short _DViewPro.GetBitmapSize(string Filename) { throw NotCalled(); }
        short _DViewPro.GetClipboardBitmapSize() { throw NotCalled(); }
        short _DViewPro.GetFormSize(int hWnd) { throw NotCalled(); }
        short _DViewPro.PrintForm(int hWnd) { throw NotCalled(); }
        short _DViewPro.PrintClipboard() { throw NotCalled(); }
        short _DViewPro.SetCustomUnit(short unit) { throw NotCalled(); }
        int _DViewPro.GetMetaFileInfo(string Filename) { throw NotCalled(); }
        short _DViewPro.SetWmfRenderDPI(short DPI) { throw NotCalled(); }
        short _DViewPro.GetPrinterCount() { throw NotCalled(); }
        string _DViewPro.GetPrinter(short Index) { throw NotCalled(); }
        bool _DViewPro.SetPrinter(string DeviceName) { throw NotCalled(); }
        short _DViewPro.LPrint(string dataString) { throw NotCalled(); }
        short _DViewPro.LoadScript(string Path) { throw NotCalled(); }
        void _DViewPro.HideScrollBar(short Bar, short Hide) { throw NotCalled(); }
        void _DViewPro.SetPagePosition(short Orient, short Pos) { throw NotCalled(); }
        short _DViewPro.PrintPages2(short StartPage, short EndPage) { throw NotCalled(); }
        void _DViewPro.SetDocName(string Name) { throw NotCalled(); }
        void _DViewPro.SetAbortText(string DlgCaption, string Message, string CancelCaption) { throw NotCalled(); }
        short _DViewPro.GetCalcZoom(short PageWidth) { throw NotCalled(); }
        void _DViewPro.SetControlInfo(short which, string Info) { throw NotCalled(); }
        string _DViewPro.GetControlInfo(short which) { throw NotCalled(); }
        short _DViewPro.AppendScriptLine(string Filename, string ScriptLine) { throw NotCalled(); }
        void _DViewPro.SendScriptMessage(int MsgID, string Msg) { throw NotCalled(); }
        void _DViewPro.CenterPage() { throw NotCalled(); }
        int _DViewPro.SetCursor(int hInst, string cursorName) { throw NotCalled(); }
        short _DViewPro.LPrint2(string dataString) { throw NotCalled(); }
        short _DViewPro.AddHotspot(string Name, int X, int Y, int w, int h, string Data) { throw NotCalled(); }
        string _DViewPro.GetHotspot(short Index, int X, int Y) { throw NotCalled(); }
        short _DViewPro.GetHotspotCount() { throw NotCalled(); }
        short _DViewPro.RemoveHotspot(short Index) { throw NotCalled(); }
        int _DViewPro.GetPrinterCapabilities(string Device, short Capability, string Port) { throw NotCalled(); }
        void _DViewPro.AbortPrintDialog() { throw NotCalled(); }
        short _DViewPro.GetObjectCount() { throw NotCalled(); }
        string _DViewPro.GetObjectName(short Index) { throw NotCalled(); }
        short _DViewPro.RemoveObject(string Name) { throw NotCalled(); }
        short _DViewPro.GetObjectInfo(string Name) { throw NotCalled(); }
        short _DViewPro.GetObjectIndex(string Name) { throw NotCalled(); }
        string _DViewPro.GetObjectFromPosition(int X, int Y) { throw NotCalled(); }
        string _DViewPro.GetSelectedObject() { throw NotCalled(); }
        void _DViewPro.UpdateDoc() { throw NotCalled(); }
        short _DViewPro.AddObject(string Name, short ObjectType, int X, int Y, int w, int h, string Data, string Fmt, string Attrib, string AttribAfter) { throw NotCalled(); }
        void _DViewPro.SaveObjects(string Filename) { throw NotCalled(); }
        void _DViewPro.LoadObjects(string Filename) { throw NotCalled(); }
        short _DViewPro.ModifyObject(string Name, int X, int Y, int w, int h, string Data, string Fmt, string Attrib, string AttribAfter, int Modify, int Replace) { throw NotCalled(); }
        int _DViewPro.StartDragAndDrop(int hInst, string cursorName) { throw NotCalled(); }
        void _DViewPro.DrawBoundGrid2(short CellNumHorz, short CellNumVert) { throw NotCalled(); }
        void _DViewPro.DrawBoundGrid(short Flag) { throw NotCalled(); }
        short _DViewPro.ShowFileDialog(bool Open, string Ext, string Filename, string Filter) { throw NotCalled(); }
        short _DViewPro.InsertObject(short InsertIndex, string Name, short ObjectType, int X, int Y, int w, int h, string Data, string Fmt, string Attrib, string AttribAfter) { throw NotCalled(); }
        short _DViewPro.Undo() { throw NotCalled(); }
        string _DViewPro.ParseStr(string str, string token1, string token2) { throw NotCalled(); }
        short _DViewPro.SelectObject(string Name) { throw NotCalled(); }
        short _DViewPro.SetObjectOrder(string Name, short Index) { throw NotCalled(); }
        short _DViewPro.SetCurrentPageObjects(short Page) { throw NotCalled(); }
        short _DViewPro.GetObjectPageCount() { throw NotCalled(); }
        short _DViewPro.DrawCurrentPageObjects() { throw NotCalled(); }
        short _DViewPro.RemoveAllPageObjects() { throw NotCalled(); }
        short _DViewPro.RemoveCurrentPageObjects() { throw NotCalled(); }
        int _DViewPro.GetObjectPictureHandle(string Name) { throw NotCalled(); }
        short _DViewPro.StartAppend() { throw NotCalled(); }
        short _DViewPro.EndAppend() { throw NotCalled(); }
        short _DViewPro.RemoveObjectPage(short Index) { throw NotCalled(); }
        void _DViewPro.StoreCurrentPageObjects() { throw NotCalled(); }
        short _DViewPro.SaveScript(string Filename) { throw NotCalled(); }
        string _DViewPro.LoadString(string Filename) { throw NotCalled(); }
        short _DViewPro.EnumerateFonts(int Style) { throw NotCalled(); }
        string _DViewPro.ReplaceStr(string sIn, string sFind, string sReplace) { throw NotCalled(); }
        short _DViewPro.SaveScript2(string Filename) { throw NotCalled(); }
        short _DViewPro.RunScript(string Data) { throw NotCalled(); }
        short _DViewPro.ClipPage(int marginL, int marginR, int marginT, int marginB, short Flag) { throw NotCalled(); }
        void _DViewPro.SaveAttributes() { throw NotCalled(); }
        void _DViewPro.RestoreAttributes() { throw NotCalled(); }
        void _DViewPro.Preview() { throw NotCalled(); }
        void _DViewPro.EraseArea(int X, int Y, int w, int h) { throw NotCalled(); }
        short _DViewPro.SetObjectName(string Name1, string Name2) { throw NotCalled(); }
        short _DViewPro.SetObjectX(string Name, int X) { throw NotCalled(); }
        short _DViewPro.SetObjectY(string Name, int Y) { throw NotCalled(); }
        short _DViewPro.SetObjectW(string Name, int w) { throw NotCalled(); }
        short _DViewPro.SetObjectH(string Name, int h) { throw NotCalled(); }
        short _DViewPro.SetObjectData(string Name, string Data) { throw NotCalled(); }
        short _DViewPro.SetObjectAttrib(string Name, string Attrib, short Merge) { throw NotCalled(); }
        int _DViewPro.GetObjectAttribValue(string Name, string Property) { throw NotCalled(); }
        string _DViewPro.GetObjectAttribString(string Name, string Property) { throw NotCalled(); }
        short _DViewPro.SaveDocumentToRTF(string Filename) { throw NotCalled(); }
        int _DViewPro.GetTextW(string Text) { throw NotCalled(); }
        int _DViewPro.GetTextH() { throw NotCalled(); }
        string _DViewPro.RepeatStr(string Data, short Count, string Token) { throw NotCalled(); }
        short _DViewPro.DrawArc2(int x1, int y1, int x2, int y2, int x3, int y3, int x4, short y4) { throw NotCalled(); }
        short _DViewPro.DrawChord2(int x1, int y1, int x2, int y2, int x3, int y3, int x4, short y4) { throw NotCalled(); }
        short _DViewPro.DrawPie2(int x1, int y1, int x2, int y2, int x3, int y3, int x4, int y4) { throw NotCalled(); }
        short _DViewPro.DrawPixel2(int X, int Y) { throw NotCalled(); }
        short _DViewPro.StringToArray(string Data, string Token) { throw NotCalled(); }
        string _DViewPro.GetArrayItem(short Index) { throw NotCalled(); }
        int _DViewPro.GetCharSetType(string FontName) { throw NotCalled(); }
        short _DViewPro.GetMemPageCount() { throw NotCalled(); }
        string _DViewPro.GetMemPageName(short Index) { throw NotCalled(); }
        string _DViewPro.GetMemPageInfo(string Name) { throw NotCalled(); }
        short _DViewPro.DrawMemPage(string Name, int X, int Y, int w, int h) { throw NotCalled(); }
        short _DViewPro.ImportMemPage(string Name) { throw NotCalled(); }
        short _DViewPro.RemoveMemPage(string Name) { throw NotCalled(); }
        short _DViewPro.RemoveAllMemPages() { throw NotCalled(); }
        short _DViewPro.StoreMemPage(short Page, string Name) { throw NotCalled(); }
        short _DViewPro.EndSideBySideView() { throw NotCalled(); }
        short _DViewPro.StartSideBySideView() { throw NotCalled(); }
        short _DViewPro.StartSideBySideView2(short pageColCount, short pageRowCount) { throw NotCalled(); }
        short _DViewPro.GetMemPageIndex(string Name) { throw NotCalled(); }
        short _DViewPro.PrintMemPages(short StartPage, short EndPage) { throw NotCalled(); }
        short _DViewPro.RemoveDocument() { throw NotCalled(); }
        short _DViewPro.LoadMemDocument() { throw NotCalled(); }
        short _DViewPro.AddMemPageToDoc(string Name) { throw NotCalled(); }
        void _DViewPro.Preview2() { throw NotCalled(); }
        void _DViewPro.AboutBox() { throw NotCalled(); }

        #endregion
    }
}
