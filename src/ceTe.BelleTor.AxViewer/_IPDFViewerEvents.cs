/*
 * Declares the dispatch-only COM event interface, identified by its Guid, through which a native
 * viewer control raises events. Because it is IDispatch-based, each call arrives through Invoke
 * and is matched by DispId, not by method order, so the DispId values must agree with the
 * control's type library. A class implementing the interface receives the calls. Each method has a
 * matching delegate type declared alongside it. Strings cross as BSTRs, and ref parameters carry
 * values back to the control.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ceTe.BelleTor.AxViewer
{
	[Guid("607FD90F-3D01-4441-A45E-BBD35D3BE9FA")]
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	public interface _IPDFViewerEvents
	{
		/// <summary>
		/// PreserveSig keeps the signature exactly as declared, with no HRESULT-to-exception
		/// rewriting. InternalCall leaves the body to the runtime. Every member below carries the
		/// same pair.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(1)]
		void BeforeDraw(int dc);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(2)]
		void AfterDraw(int dc);

		[DispId(3)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void OnZoomChange();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(4)]
		void OnPageChange();

		/// <summary>
		/// Both parameters are in/out, so a handler can supply the password or set cancel, and both
		/// values are marshaled back to the caller.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(5)]
		void OnOpenPassword([In][Out][MarshalAs(UnmanagedType.BStr)] ref string Password, ref bool cancel);

		[DispId(7)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void OnSearchProgress(int pageNumber, int PageCount);

		[DispId(8)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void OnOpenDocument([MarshalAs(UnmanagedType.BStr)][In] string FilePath);

		/// <summary>
		/// The handler reports the size by assigning to size, and the value flows back through the
		/// ref.
		/// </summary>
		[DispId(9)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void CustomFileGetSize(ref int size);

		[DispId(10)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void CustomFileGetBlock(int pos, int pBuf, int size);

		[DispId(11)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void OnContextMenuIndex(short nIndex);

		[DispId(12)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void OnDocumentChange();

		[DispId(13)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void OnClick(int hWnd, int ClientX, int ClientY);

		[DispId(14)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void OnDbClick(int hWnd, int ClientX, int ClientY);

		[DispId(15)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void OnRButtonClick(int hWnd, int ClientX, int Client);

		[DispId(16)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void OnCloseDocument([In][MarshalAs(UnmanagedType.BStr)] string FilePath);

		[DispId(18)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void OnOpenFile(short Error);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(19)]
		void OnDownLoadFinish();

		[DispId(21)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void OnFilePathInvalidate([MarshalAs(UnmanagedType.BStr)][In] string WarnString);

		[DispId(22)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void OnShowSavePrompt(ref bool bShow, ref short nResult);
	}
}
