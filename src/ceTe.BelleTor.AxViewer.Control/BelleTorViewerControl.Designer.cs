namespace ceTe.BelleTor.AxViewer.Control {
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Windows.Forms;
    using System.Runtime.InteropServices;

    [DesignTimeVisible(true)]
    [ToolboxItem(true)]
    [ToolboxBitmap("ceTe.BelleTor.AxViewer.Control.BelleTorViewerControl.bmp")]
    [DefaultEvent("BeforeDraw")]
    [AxHost.ClsidAttribute("{164a624e-9c70-474e-87ad-1286d5b5f00f}")]
    public class BelleTorViewerControl : AxHost {
        private _IPDFViewer ocx;
        private BelleTorViewerControlEventMulticaster eventMulticaster;
        private ConnectionPointCookie cookie;

        //A default constructor that passes the guid of the
        //imported ActiveX viewer control to the
        //AxHost class.
        public BelleTorViewerControl() : base("164a624e-9c70-474e-87ad-1286d5b5f00f") {
            SetAboutBoxDelegate(new System.Windows.Forms.AxHost.AboutBoxDelegate(AboutBox));
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(2)]
        public virtual int PageCount {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PageCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.PageCount;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PageCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.PageCount = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(3)]
        public virtual int CurPage {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CurPage", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CurPage;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CurPage", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.CurPage = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(4)]
        public virtual short Rotate {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Rotate", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Rotate;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Rotate", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Rotate = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(5)]
        public virtual int ZoomLevel {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ZoomLevel", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ZoomLevel;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ZoomLevel", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ZoomLevel = value;
            }
        }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(6)]
        public virtual PDFPrinter Printer {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Printer", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Printer;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Printer", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Printer = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(7)]
        public virtual string CurrentTool {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CurrentTool", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CurrentTool;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CurrentTool", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.CurrentTool = value;
            }
        }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(10)]
        public virtual PDFDocumentInfo DocumentInfo {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DocumentInfo", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.DocumentInfo;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DocumentInfo", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.DocumentInfo = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1)]
        public virtual string Password {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Password", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Password;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Password", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Password = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(13)]
        public virtual string FilePath {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FilePath", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.FilePath;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FilePath", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.FilePath = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(14)]
        public virtual string ActiveXVersion {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ActiveXVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ActiveXVersion;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ActiveXVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ActiveXVersion = value;
            }
        }

        public virtual bool AddLicense(string license_key) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddLicense", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool AddLicenseRetVal = this.ocx.AddLicense(license_key);
            return AddLicenseRetVal;
        }

        public virtual void SetCurrentLanguageByString(string fileName) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCurrentLanguageByString", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetCurrentLanguageByString(fileName);
        }

        public virtual void EnableHyperLink(bool bEnable) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EnableHyperLink", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.EnableHyperLink(bEnable);
        }

        public virtual bool SetLogFile(string filePath) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetLogFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetLogFile(filePath);
        }

        public virtual bool ConvertClientCoordToPageCoord(int nClientX, int nClientY, ref int pnPageNum, ref float pPageX, ref float pPageY) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ConvertClientCoordToPageCoord", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ConvertClientCoordToPageCoord(nClientX, nClientY, ref pnPageNum, ref pPageX, ref pPageY);
        }

        public virtual void SetFacingCoverLeft(bool bLeft) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetFacingCoverLeft", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetFacingCoverLeft(bLeft);
        }

        public virtual void GoToSearchResult(FindResult findResult) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GoToSearchResult", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.GoToSearchResult(findResult);
        }

        public virtual void ScrollView(int dx, int dy) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ScrollView", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ScrollView(dx, dy);
        }

        public virtual void GoToPagePos(int nPage, float pageX, float pageY) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GoToPagePos", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.GoToPagePos(nPage, pageX, pageY);
        }

        public virtual void GoToPageDest(Link_Dest link_Dest) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GoToPageDest", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.GoToPageDest(link_Dest);
        }

        public virtual bool EnableToolTip(bool bEnable) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EnableToolTip", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.EnableToolTip(bEnable);
        }

        public virtual bool OpenFtpFile(string ftpName, string userName, string userPassword, int port, string filePath, string filePassword, bool passive) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OpenFtpFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.OpenFtpFile(ftpName, userName, userPassword, port, filePath, filePassword, passive);
        }

        public virtual bool SetPDFMeasureUnit(short nType) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetPDFMeasureUnit", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetPDFMeasureUnit(nType);
        }

        public virtual void GetScrollLocation(ref int hPos, ref int vPos) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetScrollLocation", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.GetScrollLocation(ref hPos, ref vPos);
        }

        public virtual void SetCurrentWnd(int hWnd) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCurrentWnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetCurrentWnd(hWnd);
        }

        public virtual bool ShowNavigationPanels(bool bShow) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowNavigationPanels", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ShowNavigationPanels(bShow);
        }

        public virtual int GetCurrentWnd() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCurrentWnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCurrentWnd();
        }

        public virtual int GetCtrlInstance() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCtrlInstance", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCtrlInstance();
        }

        public virtual void GetLayoutShowMode(ref short pnShowMode, ref short pnFacingCount) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetLayoutShowMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.GetLayoutShowMode(ref pnShowMode, ref pnFacingCount);
        }

        public virtual bool GetPanelStatus() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetPanelStatus", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetPanelStatus();
        }

        public virtual void AboutBox() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AboutBox", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }

        public virtual FindResult FindFileNext() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FindFileNext", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.FindFileNext();
        }

        public virtual bool GoForwardStack() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GoForwardStack", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GoForwardStack();
        }

        public virtual bool GoBackwardStack() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GoBackwardStack", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GoBackwardStack();
        }

        public virtual void SetLayoutShowMode(BrowseMode nShowMode, short nFacingCount) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetLayoutShowMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetLayoutShowMode(nShowMode, nFacingCount);
        }

        public virtual bool ExistForwardStack() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExistForwardStack", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ExistForwardStack();
        }

        public virtual bool ExistBackwardStack() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExistBackwardStack", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ExistBackwardStack();
        }

        public virtual void PrintWithDialog() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintWithDialog", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.PrintWithDialog();
        }

        public virtual void SetFileStreamOption(bool bFileStream) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetFileStreamOption", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetFileStreamOption(bFileStream);
        }

        public virtual short CountTools() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CountTools", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CountTools();
        }

        public virtual string GetToolByIndex(short nIndex) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetToolByIndex", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetToolByIndex(nIndex);
        }

        public virtual PDFPrinter OpenFileForPrinter(string file_path) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OpenFileForPrinter", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.OpenFileForPrinter(file_path);
        }

        public virtual bool ConvertPageCoordToClientCoord(int nPageNum, float pageX, float pageY, ref int pnClientX, ref int pnClientY) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ConvertPageCoordToClientCoord", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ConvertPageCoordToClientCoord(nPageNum, pageX, pageY, ref pnClientX, ref pnClientY);
        }

        public virtual void SaveAs(string fileName) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SaveAs", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SaveAs(fileName);
        }

        public virtual void Save() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Save", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Save();
        }

        public virtual bool FindFirst(string search_string, bool bMatchCase, bool bMatchWholeWord) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FindFirst", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.FindFirst(search_string, bMatchCase, bMatchWholeWord);
        }

        public virtual void ShowTitleBar(bool bShow) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowTitleBar", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ShowTitleBar(bShow);
        }

        public virtual bool OpenCustomFile(string password) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OpenCustomFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.OpenCustomFile(password);
        }

        public virtual string GetPageText(int nPage) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetPageText", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetPageText(nPage);
        }

        public virtual bool OpenBuffer(object buffer, int size, string password) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OpenBuffer", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.OpenBuffer(buffer, size, password);
        }

        public virtual string GetSelectedText() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetSelectedText", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetSelectedText();
        }

        public virtual void ShowDocumentInfoDialog() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowDocumentInfoDialog", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ShowDocumentInfoDialog();
        }

        public virtual void SetContextMenuString(string @string) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetContextMenuString", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetContextMenuString(@string);
        }

        public virtual object SaveToStream() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SaveToStream", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SaveToStream();
        }

        public virtual void SetViewRect(float left, float top, float width, float height) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetViewRect", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetViewRect(left, top, width, height);
        }

        public virtual void SetCurrentLanguage(short languageID) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCurrentLanguage", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetCurrentLanguage(languageID);
        }

        public virtual int GetDocPermissions() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetDocPermissions", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDocPermissions();
        }

        public virtual int GetVisibleLeftTopPage() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVisibleLeftTopPage", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVisibleLeftTopPage();
        }

        public virtual bool OpenStream(object stream, string password) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OpenStream", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.OpenStream(stream, password);
        }

        public virtual float GetPageHeight(short nPageIndex) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetPageHeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetPageHeight(nPageIndex);
        }

        public virtual float GetPageWidth(short nPageIndex) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetPageWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetPageWidth(nPageIndex);
        }

        public virtual void GoToNextPage() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GoToNextPage", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.GoToNextPage();
        }

        public virtual void GoToPrevPage() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GoToPrevPage", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.GoToPrevPage();
        }

        public virtual bool OpenFile(string file_path, string password) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OpenFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.OpenFile(file_path, password);
        }

        public virtual void ShowToolbarButton(short nIndex, bool bShow) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowToolbarButton", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ShowToolbarButton(nIndex, bShow);
        }

        public virtual void ShowStatusBar(bool bShow) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowStatusBar", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ShowStatusBar(bShow);
        }

        public virtual void ShowBookmark(bool bShow) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowBookmark", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ShowBookmark(bShow);
        }

        public virtual void ShowToolBar(bool bShow) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowToolBar", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ShowToolBar(bShow);
        }

        public virtual void GoToPage(int page_index) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GoToPage", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.GoToPage(page_index);
        }

        public virtual void CloseFile() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CloseFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.CloseFile();
        }

        // Called by the program before it opens another file; closes the open one.
        public virtual void CloseFileX() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CloseFileX", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.CloseFile();
        }

        public virtual bool OpenMemFile(int pBuffer, int size, string password) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OpenMemFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.OpenMemFile(pBuffer, size, password);
        }

        public virtual bool FindNext(bool bSearchDown) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FindNext", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.FindNext(bSearchDown);
        }

        public virtual PDFOutline GetOutlineFirstChild(PDFOutline outline) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetOutlineFirstChild", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetOutlineFirstChild(outline);
        }

        public virtual PDFOutline GetOutlineNextSibling(PDFOutline outline) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetOutlineNextSibling", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetOutlineNextSibling(outline);
        }

        public virtual FindResult FindFileFirst(string file_path, string search_string, bool bMatchCase, bool bMatchWholeWord) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FindFileFirst", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.FindFileFirst(file_path, search_string, bMatchCase, bMatchWholeWord);
        }

        public event _IPDFViewerEvents_BeforeDrawEventHandler BeforeDraw;

        public event _IPDFViewerEvents_AfterDrawEventHandler AfterDraw;

        public event EventHandler OnZoomChange;

        public event EventHandler OnPageChange;

        public event _IPDFViewerEvents_OnOpenPasswordEventHandler OnOpenPassword;

        public event _IPDFViewerEvents_OnSearchProgressEventHandler OnSearchProgress;

        public event _IPDFViewerEvents_OnOpenDocumentEventHandler OnOpenDocument;

        public event _IPDFViewerEvents_CustomFileGetSizeEventHandler CustomFileGetSize;

        public event _IPDFViewerEvents_CustomFileGetBlockEventHandler CustomFileGetBlock;

        public event _IPDFViewerEvents_OnContextMenuIndexEventHandler OnContextMenuIndex;

        public event EventHandler OnDocumentChange;

        public event _IPDFViewerEvents_OnClickEventHandler OnClick;

        public event _IPDFViewerEvents_OnDbClickEventHandler OnDbClick;

        public event _IPDFViewerEvents_OnRButtonClickEventHandler OnRButtonClick;

        public event _IPDFViewerEvents_OnCloseDocumentEventHandler OnCloseDocument;

        public event _IPDFViewerEvents_OnOpenFileEventHandler OnOpenFile;

        public event EventHandler OnDownLoadFinish;

        public event _IPDFViewerEvents_OnFilePathInvalidateEventHandler OnFilePathInvalidate;

        public event _IPDFViewerEvents_OnShowSavePromptEventHandler OnShowSavePrompt;

        protected override void CreateSink() {
            try {
                this.eventMulticaster = new BelleTorViewerControlEventMulticaster(this);
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(_IPDFViewerEvents));
            }
            catch (Exception ) {
            }
        }

        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (Exception ) {
            }
        }

        protected override void AttachInterfaces() {
            try {
                this.ocx = ((_IPDFViewer)(this.GetOcx()));
            }
            catch (Exception ) {
            }
        }

        internal void RaiseOnBeforeDraw(object sender, _IPDFViewerEvents_BeforeDrawEvent e) {
            if ((this.BeforeDraw != null)) {
                this.BeforeDraw(sender, e);
            }
        }

        internal void RaiseOnAfterDraw(object sender, _IPDFViewerEvents_AfterDrawEvent e) {
            if ((this.AfterDraw != null)) {
                this.AfterDraw(sender, e);
            }
        }

        internal void RaiseOnOnZoomChange(object sender, EventArgs e) {
            if ((this.OnZoomChange != null)) {
                this.OnZoomChange(sender, e);
            }
        }

        internal void RaiseOnOnPageChange(object sender, EventArgs e) {
            if ((this.OnPageChange != null)) {
                this.OnPageChange(sender, e);
            }
        }

        internal void RaiseOnOnOpenPassword(object sender, _IPDFViewerEvents_OnOpenPasswordEvent e) {
            if ((this.OnOpenPassword != null)) {
                this.OnOpenPassword(sender, e);
            }
        }

        internal void RaiseOnOnSearchProgress(object sender, _IPDFViewerEvents_OnSearchProgressEvent e) {
            if ((this.OnSearchProgress != null)) {
                this.OnSearchProgress(sender, e);
            }
        }

        internal void RaiseOnOnOpenDocument(object sender, _IPDFViewerEvents_OnOpenDocumentEvent e) {
            if ((this.OnOpenDocument != null)) {
                this.OnOpenDocument(sender, e);
            }
        }

        internal void RaiseOnCustomFileGetSize(object sender, _IPDFViewerEvents_CustomFileGetSizeEvent e) {
            if ((this.CustomFileGetSize != null)) {
                this.CustomFileGetSize(sender, e);
            }
        }

        internal void RaiseOnCustomFileGetBlock(object sender, _IPDFViewerEvents_CustomFileGetBlockEvent e) {
            if ((this.CustomFileGetBlock != null)) {
                this.CustomFileGetBlock(sender, e);
            }
        }

        internal void RaiseOnOnContextMenuIndex(object sender, _IPDFViewerEvents_OnContextMenuIndexEvent e) {
            if ((this.OnContextMenuIndex != null)) {
                this.OnContextMenuIndex(sender, e);
            }
        }

        internal void RaiseOnOnDocumentChange(object sender, EventArgs e) {
            if ((this.OnDocumentChange != null)) {
                this.OnDocumentChange(sender, e);
            }
        }

        internal void RaiseOnOnClick(object sender, _IPDFViewerEvents_OnClickEvent e) {
            if ((this.OnClick != null)) {
                this.OnClick(sender, e);
            }
        }

        internal void RaiseOnOnDbClick(object sender, _IPDFViewerEvents_OnDbClickEvent e) {
            if ((this.OnDbClick != null)) {
                this.OnDbClick(sender, e);
            }
        }

        internal void RaiseOnOnRButtonClick(object sender, _IPDFViewerEvents_OnRButtonClickEvent e) {
            if ((this.OnRButtonClick != null)) {
                this.OnRButtonClick(sender, e);
            }
        }

        internal void RaiseOnOnCloseDocument(object sender, _IPDFViewerEvents_OnCloseDocumentEvent e) {
            if ((this.OnCloseDocument != null)) {
                this.OnCloseDocument(sender, e);
            }
        }

        internal void RaiseOnOnOpenFile(object sender, _IPDFViewerEvents_OnOpenFileEvent e) {
            if ((this.OnOpenFile != null)) {
                this.OnOpenFile(sender, e);
            }
        }

        internal void RaiseOnOnDownLoadFinish(object sender, EventArgs e) {
            if ((this.OnDownLoadFinish != null)) {
                this.OnDownLoadFinish(sender, e);
            }
        }

        internal void RaiseOnOnFilePathInvalidate(object sender, _IPDFViewerEvents_OnFilePathInvalidateEvent e) {
            if ((this.OnFilePathInvalidate != null)) {
                this.OnFilePathInvalidate(sender, e);
            }
        }

        internal void RaiseOnOnShowSavePrompt(object sender, _IPDFViewerEvents_OnShowSavePromptEvent e) {
            if ((this.OnShowSavePrompt != null)) {
                this.OnShowSavePrompt(sender, e);
            }
        }
    }
}
