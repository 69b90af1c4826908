/*
 * Receives events from a PDF viewer through the _IPDFViewerEvents interface and passes each one to
 * a matching delegate held in a public field. Every interface method checks its own field first.
 * When that field is null, the method returns and does nothing, so callers can handle any subset
 * of the events. The class attributes tell COM interop not to generate a class interface, so
 * clients reach the object only through the event interface it implements. They also mark the type
 * as hidden in type libraries. The constructor is internal, so instances are created only inside
 * this assembly, and each one starts with every delegate set to null.
 */
using System.Runtime.InteropServices;
using System.Windows.Forms;
namespace ceTe.BelleTor.AxViewer {
	#region SinkHelper

	/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper"]/*' />
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class _IPDFViewerEvents_SinkHelper : _IPDFViewerEvents {
		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.m_dwCookie"]/*' />
		public int m_dwCookie;

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.m_BeforeDrawDelegate"]/*' />
		public _IPDFViewerEvents_BeforeDrawEventHandler m_BeforeDrawDelegate;

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.m_AfterDrawDelegate"]/*' />
		public _IPDFViewerEvents_AfterDrawEventHandler m_AfterDrawDelegate;

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.m_OnZoomChangeDelegate"]/*' />
		public _IPDFViewerEvents_OnZoomChangeEventHandler m_OnZoomChangeDelegate;

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.m_OnPageChangeDelegate"]/*' />
		public _IPDFViewerEvents_OnPageChangeEventHandler m_OnPageChangeDelegate;

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.m_OnOpenPasswordDelegate"]/*' />
		public _IPDFViewerEvents_OnOpenPasswordEventHandler m_OnOpenPasswordDelegate;

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.m_OnSearchProgressDelegate"]/*' />
		public _IPDFViewerEvents_OnSearchProgressEventHandler m_OnSearchProgressDelegate;

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.m_OnOpenDocumentDelegate"]/*' />
		public _IPDFViewerEvents_OnOpenDocumentEventHandler m_OnOpenDocumentDelegate;

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.m_CustomFileGetSizeDelegate"]/*' />
		public _IPDFViewerEvents_CustomFileGetSizeEventHandler m_CustomFileGetSizeDelegate;

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.m_CustomFileGetBlockDelegate"]/*' />
		public _IPDFViewerEvents_CustomFileGetBlockEventHandler m_CustomFileGetBlockDelegate;

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.m_OnContextMenuIndexDelegate"]/*' />
		public _IPDFViewerEvents_OnContextMenuIndexEventHandler m_OnContextMenuIndexDelegate;

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.m_OnDocumentChangeDelegate"]/*' />
		public _IPDFViewerEvents_OnDocumentChangeEventHandler m_OnDocumentChangeDelegate;

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.m_OnClickDelegate"]/*' />
		public _IPDFViewerEvents_OnClickEventHandler m_OnClickDelegate;

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.m_OnDbClickDelegate"]/*' />
		public _IPDFViewerEvents_OnDbClickEventHandler m_OnDbClickDelegate;

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.m_OnRButtonClickDelegate"]/*' />
		public _IPDFViewerEvents_OnRButtonClickEventHandler m_OnRButtonClickDelegate;

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.m_OnCloseDocumentDelegate"]/*' />
		public _IPDFViewerEvents_OnCloseDocumentEventHandler m_OnCloseDocumentDelegate;

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.m_OnOpenFileDelegate"]/*' />
		public _IPDFViewerEvents_OnOpenFileEventHandler m_OnOpenFileDelegate;

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.m_OnDownLoadFinishDelegate"]/*' />
		public _IPDFViewerEvents_OnDownLoadFinishEventHandler m_OnDownLoadFinishDelegate;

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.m_OnFilePathInvalidateDelegate"]/*' />
		public _IPDFViewerEvents_OnFilePathInvalidateEventHandler m_OnFilePathInvalidateDelegate;

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.m_OnShowSavePromptDelegate"]/*' />
		public _IPDFViewerEvents_OnShowSavePromptEventHandler m_OnShowSavePromptDelegate;

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.._IPDFViewerEvents_SinkHelper"]/*' />
		internal _IPDFViewerEvents_SinkHelper() {
			// The cookie starts at zero. Nothing in this class reads or changes it afterwards, so
			// any later value comes from whoever holds the instance.
			m_dwCookie = 0;
			// Reference fields default to null anyway, but clearing them here makes the starting
			// state explicit: until a delegate is assigned, its event is dropped without any
			// effect.
			m_BeforeDrawDelegate = null;
			m_AfterDrawDelegate = null;
			m_OnZoomChangeDelegate = null;
			m_OnPageChangeDelegate = null;
			m_OnOpenPasswordDelegate = null;
			m_OnSearchProgressDelegate = null;
			m_OnOpenDocumentDelegate = null;
			m_CustomFileGetSizeDelegate = null;
			m_CustomFileGetBlockDelegate = null;
			m_OnContextMenuIndexDelegate = null;
			m_OnDocumentChangeDelegate = null;
			m_OnClickDelegate = null;
			m_OnDbClickDelegate = null;
			m_OnRButtonClickDelegate = null;
			m_OnCloseDocumentDelegate = null;
			m_OnOpenFileDelegate = null;
			m_OnDownLoadFinishDelegate = null;
			m_OnFilePathInvalidateDelegate = null;
			m_OnShowSavePromptDelegate = null;
		}

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.BeforeDraw"]/*' />
		public void BeforeDraw(int pageNumber) {
			// The page number from the viewer is passed through untouched, and no range check
			// happens here.
			if( m_BeforeDrawDelegate != null ) m_BeforeDrawDelegate(pageNumber);
		}

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.AfterDraw"]/*' />
		public void AfterDraw(int pageNumber) {
			// Follows the same pattern as BeforeDraw: the handler sees the page number exactly as
			// received, and if the field is unassigned the notification ends here.
			if( m_AfterDrawDelegate != null ) m_AfterDrawDelegate(pageNumber);
		}

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.OnZoomChange"]/*' />
		public void OnZoomChange() {
			// This event carries no data, so the handler learns only that it fired.
			if( m_OnZoomChangeDelegate != null ) m_OnZoomChangeDelegate();
		}

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.OnPageChange"]/*' />
		public void OnPageChange() {
			// Like OnZoomChange, no arguments travel with this notification.
			if( m_OnPageChangeDelegate != null ) m_OnPageChangeDelegate();
		}

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.OnOpenPassword"]/*' />
		public void OnOpenPassword(ref string password, ref bool cancel) {
			// Both arguments are ref, so whatever the handler writes to password or cancel is what
			// the viewer gets back. If no handler is assigned, both values return exactly as the
			// viewer sent them.
			if( m_OnOpenPasswordDelegate != null ) m_OnOpenPasswordDelegate(ref password, ref cancel);
		}

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.OnSearchProgress"]/*' />
		public void OnSearchProgress(int current, int total) {
			// current and total are forwarded as two separate ints, and no ratio is computed here.
			// A handler that wants a fraction, such as 3 of 12 giving 0.25, must divide them
			// itself and guard against a total of zero.
			if( m_OnSearchProgressDelegate != null ) m_OnSearchProgressDelegate(current, total);
		}

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.OnOpenDocument"]/*' />
		public void OnOpenDocument(string fileName) {
			// fileName is forwarded as supplied, without any check for null or empty.
			if( m_OnOpenDocumentDelegate != null ) m_OnOpenDocumentDelegate(fileName);
		}

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.CustomFileGetSize"]/*' />
		public void CustomFileGetSize(ref int size) {
			// size is ref, so the value the handler assigns is the one the viewer reads back.
			// Without a handler, the incoming value comes back unchanged.
			if( m_CustomFileGetSizeDelegate != null ) m_CustomFileGetSizeDelegate(ref size);
		}

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.CustomFileGetBlock"]/*' />
		public void CustomFileGetBlock(int offset, int length, int buffer) {
			// All three ints, including buffer, are passed straight through. This method does no
			// bounds checking of offset against length.
			if( m_CustomFileGetBlockDelegate != null ) m_CustomFileGetBlockDelegate(offset, length, buffer);
		}

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.OnContextMenuIndex"]/*' />
		public void OnContextMenuIndex(short menuIndex) {
			// menuIndex arrives as a short and is forwarded without conversion or validation.
			if( m_OnContextMenuIndexDelegate != null ) m_OnContextMenuIndexDelegate(menuIndex);
		}

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.OnDocumentChange"]/*' />
		public void OnDocumentChange() {
			// Another argument-less notification, dispatched through its own field.
			if( m_OnDocumentChangeDelegate != null ) m_OnDocumentChangeDelegate();
		}

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.OnClick"]/*' />
		public void OnClick(int button, int shift, int x) {
			// The three arguments keep their order and int type, so the handler receives button,
			// shift and x exactly as sent.
			if( m_OnClickDelegate != null ) m_OnClickDelegate(button, shift, x);
		}

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.OnDbClick"]/*' />
		public void OnDbClick(int button, int shift, int x) {
			// Forwards exactly as OnClick does but through a separate field, so single and double
			// clicks can be handled independently or not at all.
			if( m_OnDbClickDelegate != null ) m_OnDbClickDelegate(button, shift, x);
		}

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.OnRButtonClick"]/*' />
		public void OnRButtonClick(int button, int shift, int x) {
			// Has the same shape as OnClick with its own delegate field, so right-button clicks
			// are routed apart from the other two click kinds.
			if( m_OnRButtonClickDelegate != null ) m_OnRButtonClickDelegate(button, shift, x);
		}

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.OnCloseDocument"]/*' />
		public void OnCloseDocument(string fileName) {
			// Mirrors OnOpenDocument with its own field, so opening and closing can be observed
			// separately.
			if( m_OnCloseDocumentDelegate != null ) m_OnCloseDocumentDelegate(fileName);
		}

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.OnOpenFile"]/*' />
		public void OnOpenFile(short reserved) {
			// The short argument is passed along unchanged, without being read here.
			if( m_OnOpenFileDelegate != null ) m_OnOpenFileDelegate(reserved);
		}

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.OnDownLoadFinish"]/*' />
		public void OnDownLoadFinish() {
			// Another argument-less notification: nothing beyond the call itself reaches the
			// handler.
			if( m_OnDownLoadFinishDelegate != null ) m_OnDownLoadFinishDelegate();
		}

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.OnFilePathInvalidate"]/*' />
		public void OnFilePathInvalidate(string path) {
			// path is forwarded as received, without checking that it is non-null or well formed.
			if( m_OnFilePathInvalidateDelegate != null ) m_OnFilePathInvalidateDelegate(path);
		}

		/// <include file='doc\_PDFViewerEvents_SinkHelper.uex' path='docs/doc[@for="_IPDFViewerEvents_SinkHelper.OnShowSavePrompt"]/*' />
		public void OnShowSavePrompt(ref bool cancel, ref short savePrompt) {
			// As in OnOpenPassword, both values are ref. The handler can change cancel and
			// savePrompt, and the viewer sees those changes. If the event is unhandled, both
			// return untouched.
			if( m_OnShowSavePromptDelegate != null ) m_OnShowSavePromptDelegate(ref cancel, ref savePrompt);
		}
	}

	#endregion
}
