/*
 * Declares a dispatch-only COM event interface with 23 events: errors, paragraph lines, table
 * cells, polygon points, print jobs and pages, mouse and drag actions, script messages, objects
 * and fonts. The event source calls each member through IDispatch by its DispId, so the DispId is
 * what links a call to a method. The method name and its place in the interface do not decide
 * this. The runtime supplies the bodies, and a managed sink such as _DViewProEvents_SinkHelper
 * implements the interface to receive the calls. String arguments are marshalled as BSTRs, short
 * arguments are 16-bit and int arguments are 32-bit.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VIEWPR32Lib
{
	/// <summary>
	/// InterfaceIsIDispatch makes every call arrive through IDispatch::Invoke. The Guid identifies
	/// the event interface to COM, so it must stay byte-for-byte identical for the connection to
	/// work.
	/// </summary>
	[ComImport, Guid("9628D782-DF15-11CF-8261-444553540000"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
	public interface _DViewProEvents
	{
		/// <summary>
		/// Error is the only event with a negative DispId, outside the 1 to 22 run used by the
		/// other events. Its Number is a 16-bit short.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(-608)]
		void Error([In] short Number, [MarshalAs(UnmanagedType.BStr), In] string Description);

		/// <summary>
		/// InternalCall with MethodCodeType.Runtime means no managed body is written here. DispId 1
		/// is the number the source uses to select this event.
		/// </summary>
		[DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void NewParagraphLine([In] short LineNum, [MarshalAs(UnmanagedType.BStr), In] string LineText);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(2)]
		void NewTableCellAfter([In] short Row, [In] short Col, [MarshalAs(UnmanagedType.BStr), In] string CellText);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(3)]
		void NewTableCell([In] short Row, [In] short Col, [MarshalAs(UnmanagedType.BStr), In] string CellText);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(4)]
		void NewPolyPoint([In] short PointNum, [In] int X, [In] int Y);

		[DispId(5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void NewPrintJob();

		[DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void NewPrintJobAfter();

		[DispId(7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void NewPrintPage([In] short PageNum);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(8)]
		void NewPrintPageAfter([In] short PageNum);

		/// <summary>
		/// EventType and Flag arrive as 16-bit codes, and X and Y as 32-bit coordinates.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(9)]
		void MouseEvent([In] short EventType, [In] short Flag, [In] int X, [In] int Y);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(10)]
		void NewPageBefore([In] short PageNum);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(11)]
		void NewPageAfter([In] short PageNum);

		/// <summary>
		/// Of the line events, only NewLineRTF carries geometry: width, height, Y and a page
		/// number. PageNumRTF is a short, so it cannot exceed 32767.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(12)]
		void NewLineRTF([In] short LineNum, [MarshalAs(UnmanagedType.BStr), In] string LineText, [In] int LineWidth, [In] int LineHeight, [In] int Y, [In] short PageNumRTF);

		/// <summary>
		/// Cell position and size come between CellText and PageNumRTF. A handler that reads them
		/// positionally must keep this order.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(13)]
		void NewTableCellRTF([In] short Row, [In] short Col, [MarshalAs(UnmanagedType.BStr), In] string CellText, [In] int CellX, [In] int CellY, [In] int CellWidth, [In] int CellHeight, [In] short PageNumRTF);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(14)]
		void ScriptMessage([In] int MsgID, [MarshalAs(UnmanagedType.BStr), In] string Msg);

		[DispId(15), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void ObjectPositionAfter([MarshalAs(UnmanagedType.BStr), In] string Name, [In] int X, [In] int Y, [In] int w, [In] int h);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(16)]
		void PrintAbort();

		[DispId(17), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void PrintDialogAfter([MarshalAs(UnmanagedType.BStr), In] string Device, [MarshalAs(UnmanagedType.BStr), In] string Info);

		/// <summary>
		/// NewObject and NewObjectAfter have identical signatures, and only DispId 18 versus 19
		/// tells them apart. Swapping the two DispIds would swap which handler runs.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(18)]
		void NewObject([In, MarshalAs(UnmanagedType.BStr)] string Name, [In] short ObjectType, [In] int X, [In] int Y, [In] int w, [In] int h, [In, MarshalAs(UnmanagedType.BStr)] string Data, [In, MarshalAs(UnmanagedType.BStr)] string Fmt);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(19)]
		void NewObjectAfter([MarshalAs(UnmanagedType.BStr), In] string Name, [In] short ObjectType, [In] int X, [In] int Y, [In] int w, [In] int h, [In, MarshalAs(UnmanagedType.BStr)] string Data, [MarshalAs(UnmanagedType.BStr), In] string Fmt);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(20)]
		void UpdateDocument();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(21)]
		void DragAndDropMouseUp([In] short Flag, [In] int X, [In] int Y);

		/// <summary>
		/// NewFont has DispId 22, the highest in the interface.
		/// </summary>
		[DispId(22), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void NewFont([In, MarshalAs(UnmanagedType.BStr)] string FontName);
	}
}
