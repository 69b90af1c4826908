/*
 * Forwards the PDF viewer's COM event callbacks to the hosting BelleTorViewerControl. Each
 * callback either builds the matching event object from its arguments or passes EventArgs.Empty
 * when it has none. By-reference values are copied back only after the RaiseOn* call returns, so a
 * handler's change reaches the viewer only if it is made before that return. The only state is the
 * parent reference, set once by the constructor. Every callback is virtual, so a subclass can
 * replace one without touching the others.
 */
namespace ceTe.BelleTor.AxViewer.Control {
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The event sink that BelleTorViewerControl.CreateSink advises on the viewer's connection
    /// point. Each _IPDFViewerEvents call from the viewer is wrapped in its event object and handed
    /// to the control's RaiseOn* method with the control as sender; values a handler may change
    /// (password, cancel, size, bShow, nResult) are copied back into the by-reference arguments.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class BelleTorViewerControlEventMulticaster : _IPDFViewerEvents {

        /// <summary>
        /// Never checked for null; a null parent makes every callback throw NullReferenceException
        /// back into the viewer.
        /// </summary>
        private BelleTorViewerControl parent;

        /// <summary>
        /// The same control receives each RaiseOn* call and is passed as its sender.
        /// </summary>
        public BelleTorViewerControlEventMulticaster(BelleTorViewerControl parent) {
            this.parent = parent;
        }

        public virtual void BeforeDraw(int dc) {
            _IPDFViewerEvents_BeforeDrawEvent beforedrawEvent = new _IPDFViewerEvents_BeforeDrawEvent(dc);
            this.parent.RaiseOnBeforeDraw(this.parent, beforedrawEvent);
        }

        public virtual void AfterDraw(int dc) {
            _IPDFViewerEvents_AfterDrawEvent afterdrawEvent = new _IPDFViewerEvents_AfterDrawEvent(dc);
            this.parent.RaiseOnAfterDraw(this.parent, afterdrawEvent);
        }

        public virtual void OnZoomChange() {
            // Callbacks without arguments allocate no event object and share EventArgs.Empty.
            this.parent.RaiseOnOnZoomChange(this.parent, EventArgs.Empty);
        }

        public virtual void OnPageChange() {
            this.parent.RaiseOnOnPageChange(this.parent, EventArgs.Empty);
        }

        public virtual void OnOpenPassword(ref string password, ref bool cancel) {
            // The event object is built from the viewer's current password and cancel values
            // before handlers run.
            _IPDFViewerEvents_OnOpenPasswordEvent onopenpasswordEvent = new _IPDFViewerEvents_OnOpenPasswordEvent(password, cancel);
            this.parent.RaiseOnOnOpenPassword(this.parent, onopenpasswordEvent);
            // The copy-back follows the raise: whatever the event object holds then goes back to
            // the viewer, which is how a handler supplies a password or cancels.
            password = onopenpasswordEvent.password;
            cancel = onopenpasswordEvent.cancel;
        }

        public virtual void OnSearchProgress(int pageNumber, int pageCount) {
            _IPDFViewerEvents_OnSearchProgressEvent onsearchprogressEvent = new _IPDFViewerEvents_OnSearchProgressEvent(pageNumber, pageCount);
            this.parent.RaiseOnOnSearchProgress(this.parent, onsearchprogressEvent);
        }

        public virtual void OnOpenDocument(string filePath) {
            _IPDFViewerEvents_OnOpenDocumentEvent onopendocumentEvent = new _IPDFViewerEvents_OnOpenDocumentEvent(filePath);
            this.parent.RaiseOnOnOpenDocument(this.parent, onopendocumentEvent);
        }

        public virtual void CustomFileGetSize(ref int size) {
            _IPDFViewerEvents_CustomFileGetSizeEvent customfilegetsizeEvent = new _IPDFViewerEvents_CustomFileGetSizeEvent(size);
            this.parent.RaiseOnCustomFileGetSize(this.parent, customfilegetsizeEvent);
            // Only size is returned to the viewer; the event object's value after the raise
            // replaces the one passed in.
            size = customfilegetsizeEvent.size;
        }

        public virtual void CustomFileGetBlock(int pos, int pBuf, int size) {
            _IPDFViewerEvents_CustomFileGetBlockEvent customfilegetblockEvent = new _IPDFViewerEvents_CustomFileGetBlockEvent(pos, pBuf, size);
            // Nothing is copied back here: the position, buffer value and size reach the handler,
            // and this method returns no result to the viewer.
            this.parent.RaiseOnCustomFileGetBlock(this.parent, customfilegetblockEvent);
        }

        public virtual void OnContextMenuIndex(short nIndex) {
            _IPDFViewerEvents_OnContextMenuIndexEvent oncontextmenuindexEvent = new _IPDFViewerEvents_OnContextMenuIndexEvent(nIndex);
            this.parent.RaiseOnOnContextMenuIndex(this.parent, oncontextmenuindexEvent);
        }

        public virtual void OnDocumentChange() {
            this.parent.RaiseOnOnDocumentChange(this.parent, EventArgs.Empty);
        }

        public virtual void OnClick(int hWnd, int clientX, int clientY) {
            _IPDFViewerEvents_OnClickEvent onclickEvent = new _IPDFViewerEvents_OnClickEvent(hWnd, clientX, clientY);
            this.parent.RaiseOnOnClick(this.parent, onclickEvent);
        }

        public virtual void OnDbClick(int hWnd, int clientX, int clientY) {
            _IPDFViewerEvents_OnDbClickEvent ondbclickEvent = new _IPDFViewerEvents_OnDbClickEvent(hWnd, clientX, clientY);
            this.parent.RaiseOnOnDbClick(this.parent, ondbclickEvent);
        }

        public virtual void OnRButtonClick(int hWnd, int clientX, int client) {
            _IPDFViewerEvents_OnRButtonClickEvent onrbuttonclickEvent = new _IPDFViewerEvents_OnRButtonClickEvent(hWnd, clientX, client);
            // The third argument, named client here, goes into the same constructor position as
            // clientY does in OnClick and OnDbClick.
            this.parent.RaiseOnOnRButtonClick(this.parent, onrbuttonclickEvent);
        }

        public virtual void OnCloseDocument(string filePath) {
            _IPDFViewerEvents_OnCloseDocumentEvent onclosedocumentEvent = new _IPDFViewerEvents_OnCloseDocumentEvent(filePath);
            this.parent.RaiseOnOnCloseDocument(this.parent, onclosedocumentEvent);
        }

        public virtual void OnOpenFile(short error) {
            _IPDFViewerEvents_OnOpenFileEvent onopenfileEvent = new _IPDFViewerEvents_OnOpenFileEvent(error);
            this.parent.RaiseOnOnOpenFile(this.parent, onopenfileEvent);
        }

        public virtual void OnDownLoadFinish() {
            this.parent.RaiseOnOnDownLoadFinish(this.parent, EventArgs.Empty);
        }

        public virtual void OnFilePathInvalidate(string warnString) {
            _IPDFViewerEvents_OnFilePathInvalidateEvent onfilepathinvalidateEvent = new _IPDFViewerEvents_OnFilePathInvalidateEvent(warnString);
            this.parent.RaiseOnOnFilePathInvalidate(this.parent, onfilepathinvalidateEvent);
        }

        public virtual void OnShowSavePrompt(ref bool bShow, ref short nResult) {
            _IPDFViewerEvents_OnShowSavePromptEvent onshowsavepromptEvent = new _IPDFViewerEvents_OnShowSavePromptEvent(bShow, nResult);
            this.parent.RaiseOnOnShowSavePrompt(this.parent, onshowsavepromptEvent);
            // Both values are written back in this order after handlers run, so a handler can
            // suppress the prompt or set its result.
            bShow = onshowsavepromptEvent.bShow;
            nResult = onshowsavepromptEvent.nResult;
        }
    }
}
