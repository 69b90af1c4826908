/*
 * Declares the viewer control's dispatch interface for managed callers. Each call goes through
 * IDispatch and is matched by its DispId, so those numbers, not member order or names, must agree
 * with the control's type library. Each property pairs a getter and a setter under one DispId, and
 * the property-get or property-put invoke flag tells them apart. Strings travel as BSTR and
 * interface-typed arguments as COM interface pointers, while several methods return a bool and
 * pass other results back through ref parameters. FindNext and FindFileNext take no search string,
 * so any search they continue is held inside the control.
 */
namespace ceTe.BelleTor.AxViewer
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// With InterfaceIsIDispatch no vtable layout is assumed, so adding or reordering members here
    /// does not change how other calls bind. FHidden hides the interface in type-library browsers.
    /// </summary>
    [ComImport, Guid("DFBF4754-3C45-4419-87C8-517AE71640D5"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    public interface _IPDFViewer
    {
        /// <summary>
        /// Both accessors share DispId 1, and the value is marshalled as a BSTR in each direction.
        /// The open methods below also take their own password argument.
        /// </summary>
        [DispId(1)]
        string Password
        {
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
            [return: MarshalAs(UnmanagedType.BStr)] get;
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
            [param: MarshalAs(UnmanagedType.BStr)] set;
        }
        [DispId(2)]
        int PageCount
        {
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
            get;
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
            set;
        }
        /// <summary>
        /// GetPageText, GoToPage and GoToPagePos take the same int page type, so a value read here
        /// can be passed to them without a cast.
        /// </summary>
        [DispId(3)]
        int CurPage
        {
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
            get;
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
            set;
        }
        /// <summary>
        /// This is a short, so values must fit in -32768 to 32767, and an int value needs an
        /// explicit cast before it is assigned.
        /// </summary>
        [DispId(4)]
        short Rotate
        {
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)]
            get;
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)]
            set;
        }
        [DispId(5)]
        int ZoomLevel
        {
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(5)]
            get;
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(5)]
            set;
        }
        /// <summary>
        /// The getter returns a COM interface pointer wrapped as PDFPrinter, the same type that
        /// OpenFileForPrinter returns.
        /// </summary>
        [DispId(6)]
        PDFPrinter Printer
        {
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(6)]
            [return: MarshalAs(UnmanagedType.Interface)] get;
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(6)]
            [param: MarshalAs(UnmanagedType.Interface)] set;
        }
        [DispId(7)]
        string CurrentTool
        {
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(7)]
            [return: MarshalAs(UnmanagedType.BStr)] get;
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(7)]
            [param: MarshalAs(UnmanagedType.BStr)] set;
        }
        /// <summary>
        /// This is marshalled as a COM interface pointer in both directions. ShowDocumentInfoDialog
        /// is a separate method.
        /// </summary>
        [DispId(10)]
        PDFDocumentInfo DocumentInfo
        {
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
            [return: MarshalAs(UnmanagedType.Interface)] get;
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
            [param: MarshalAs(UnmanagedType.Interface)] set;
        }
        [DispId(13)]
        string FilePath
        {
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(13)]
            [return: MarshalAs(UnmanagedType.BStr)] get;
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(13)]
            [param: MarshalAs(UnmanagedType.BStr)] set;
        }
        [DispId(14)]
        string ActiveXVersion
        {
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(14)]
            [return: MarshalAs(UnmanagedType.BStr)] get;
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(14)]
            [param: MarshalAs(UnmanagedType.BStr)] set;
        }
        /// <summary>
        /// -552 is the standard dispatch ID for an About box, so containers that issue the
        /// conventional About call reach this method.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-552)]
        void AboutBox();
        /// <summary>
        /// The key is passed as a BSTR. The control's answer comes back only as the bool result, so
        /// callers must check it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x5e)]
        bool AddLicense([MarshalAs(UnmanagedType.BStr)] string license_key);
        /// <summary>
        /// Results come back through the three ref arguments, which C# requires to be assigned
        /// before the call, so callers pass placeholders such as 0 and 0f. For example, a client
        /// point (120, 80) goes in, and an int page number and float page X and Y come out.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x62)]
        bool ConvertClientCoordToPageCoord(int nClientX, int nClientY, ref int pnPageNum, ref float pPageX, ref float pPageY);
        /// <summary>
        /// This works in the opposite direction: an int page and float page coordinates go in, and
        /// int client coordinates come out through ref. Any fraction in the page position cannot
        /// survive in the int outputs.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x2a)]
        bool ConvertPageCoordToClientCoord(int nPageNum, float PageX, float PageY, ref int pnClientX, ref int pnClientY);
        /// <summary>
        /// The count is a short, matching the short index of GetToolByIndex, so the count and the
        /// index use the same type.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x25)]
        short CountTools();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x16)]
        void CloseFile();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x60)]
        void EnableHyperLink(bool bEnable);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x69)]
        bool EnableToolTip(bool bEnable);
        /// <summary>
        /// These let a caller test before calling GoBackwardStack or GoForwardStack, which return
        /// their own bool as well.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x22)]
        bool ExistBackwardStack();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x21)]
        bool ExistForwardStack();
        /// <summary>
        /// The match comes back as a FindResult interface pointer, the same type that
        /// GoToSearchResult accepts.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1b)]
        [return: MarshalAs(UnmanagedType.Interface)]
        FindResult FindFileFirst([MarshalAs(UnmanagedType.BStr)] string file_path, [MarshalAs(UnmanagedType.BStr)] string search_string, bool bMatchCase, bool bMatchWholeWord);
        /// <summary>
        /// This takes no arguments, so any search it continues lives inside the control and depends
        /// on an earlier FindFileFirst.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1c)]
        [return: MarshalAs(UnmanagedType.Interface)]
        FindResult FindFileNext();
        /// <summary>
        /// Unlike FindFileFirst, this returns only a bool and no FindResult, so no match object is
        /// handed back to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x2f)]
        bool FindFirst([MarshalAs(UnmanagedType.BStr)] string search_string, bool bMatchCase, bool bMatchWholeWord);
        /// <summary>
        /// bSearchDown is the only argument, so the search string must come from an earlier
        /// FindFirst.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x18)]
        bool FindNext(bool bSearchDown);
        /// <summary>
        /// These return 32-bit int values. GetCurrentWnd is read back in the same int type that
        /// SetCurrentWnd accepts.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x76)]
        int GetCtrlInstance();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x75)]
        int GetCurrentWnd();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x51)]
        int GetDocPermissions();
        /// <summary>
        /// Used with GetOutlineNextSibling, this walks the outline tree: pass a node to get its
        /// first child, then pass each child to get the next one. Both methods take and return
        /// PDFOutline interface pointers.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x19)]
        [return: MarshalAs(UnmanagedType.Interface)]
        PDFOutline GetOutlineFirstChild([MarshalAs(UnmanagedType.Interface)] PDFOutline outline);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1a)]
        [return: MarshalAs(UnmanagedType.Interface)]
        PDFOutline GetOutlineNextSibling([MarshalAs(UnmanagedType.Interface)] PDFOutline outline);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(120)]
        bool GetPanelStatus();
        /// <summary>
        /// The page index is a short here but an int in GetPageText and GoToPage, so an int index
        /// needs a cast, and values above 32767 cannot be passed.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x5a)]
        float GetPageHeight(short nPageIndex);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x36)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetPageText(int nPage);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x5b)]
        float GetPageWidth(short nPageIndex);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x42)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetSelectedText();
        /// <summary>
        /// The index is a short, matching the type returned by CountTools.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x26)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetToolByIndex(short nIndex);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x52)]
        int GetVisibleLeftTopPage();
        /// <summary>
        /// Both results come back as ref shorts, while SetLayoutShowMode takes a BrowseMode, so the
        /// show mode read here must be cast to BrowseMode before it is passed back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x77)]
        void GetLayoutShowMode(ref short pnShowMode, ref short pnFacingCount);
        /// <summary>
        /// The positions come back through ref ints. ScrollView moves the view by relative dx and
        /// dy instead of setting these values.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x6f)]
        void GetScrollLocation(ref int HPos, ref int VPos);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1f)]
        bool GoBackwardStack();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(30)]
        bool GoForwardStack();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x5c)]
        void GoToNextPage();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(20)]
        void GoToPage(int page_index);
        /// <summary>
        /// The parameter shares its type's name, which C# allows. The argument is marshalled as a
        /// COM interface pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x67)]
        void GoToPageDest([MarshalAs(UnmanagedType.Interface)] Link_Dest Link_Dest);
        /// <summary>
        /// This takes the same int page and float page X and Y that ConvertClientCoordToPageCoord
        /// yields, so those outputs can be passed straight in.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x66)]
        void GoToPagePos(int nPage, float PageX, float PageY);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x5d)]
        void GoToPrevPage();
        /// <summary>
        /// This accepts the FindResult returned by FindFileFirst or FindFileNext.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(100)]
        void GoToSearchResult([MarshalAs(UnmanagedType.Interface)] FindResult FindResult);
        /// <summary>
        /// Buffer is marshalled as a VARIANT, and its length is passed separately in size.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x3b)]
        bool OpenBuffer([MarshalAs(UnmanagedType.Struct)] object Buffer, int size, [MarshalAs(UnmanagedType.BStr)] string Password);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(50)]
        bool OpenCustomFile([MarshalAs(UnmanagedType.BStr)] string Password);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(15)]
        bool OpenFile([MarshalAs(UnmanagedType.BStr)] string file_path, [MarshalAs(UnmanagedType.BStr)] string Password);
        /// <summary>
        /// The arguments are positional: ftpName, userName, userPassword, port, FilePath,
        /// filePassword, Passive. The three strings before port and the two after it share the BSTR
        /// type, so swapping any of them still compiles.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x6a)]
        bool OpenFtpFile([MarshalAs(UnmanagedType.BStr)] string ftpName, [MarshalAs(UnmanagedType.BStr)] string userName, [MarshalAs(UnmanagedType.BStr)] string userPassword, int port, [MarshalAs(UnmanagedType.BStr)] string FilePath, [MarshalAs(UnmanagedType.BStr)] string filePassword, bool Passive);
        /// <summary>
        /// This returns a PDFPrinter interface pointer, the same type as the Printer property.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x27)]
        [return: MarshalAs(UnmanagedType.Interface)]
        PDFPrinter OpenFileForPrinter([MarshalAs(UnmanagedType.BStr)] string file_path);
        /// <summary>
        /// Unlike OpenBuffer, the data is given as an int address plus size rather than a VARIANT,
        /// so the caller must keep that memory valid for the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x17)]
        bool OpenMemFile(int pBuffer, int size, [MarshalAs(UnmanagedType.BStr)] string Password);
        /// <summary>
        /// The Stream argument is marshalled as its IUnknown pointer, so any COM object can be
        /// passed. SaveToStream hands back the same kind of pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x53)]
        bool OpenStream([MarshalAs(UnmanagedType.IUnknown)] object Stream, [MarshalAs(UnmanagedType.BStr)] string Password);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x61)]
        bool SetLogFile([MarshalAs(UnmanagedType.BStr)] string FilePath);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(110)]
        bool SetPDFMeasureUnit(short nType);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x74)]
        bool ShowNavigationPanels(bool bShow);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x23)]
        void PrintWithDialog();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x2e)]
        void Save();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x2d)]
        void SaveAs([MarshalAs(UnmanagedType.BStr)] string FileName);
        /// <summary>
        /// The IUnknown result arrives as an object, and callers cast it to the COM interface they
        /// need.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(70)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        object SaveToStream();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x65)]
        void ScrollView(int dx, int dy);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x45)]
        void SetContextMenuString([MarshalAs(UnmanagedType.BStr)] string @string);
        /// <summary>
        /// This selects the language by a short ID. SetCurrentLanguageByString takes a file name
        /// instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x4f)]
        void SetCurrentLanguage(short LanguageID);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x5f)]
        void SetCurrentLanguageByString([MarshalAs(UnmanagedType.BStr)] string FileName);
        /// <summary>
        /// The window handle is passed as a 32-bit int.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x70)]
        void SetCurrentWnd(int hWnd);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x63)]
        void SetFacingCoverLeft(bool bLeft);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x24)]
        void SetFileStreamOption(bool bFileStream);
        /// <summary>
        /// The BrowseMode argument is marshalled as its integer value. nFacingCount is a short,
        /// matching what GetLayoutShowMode returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x20)]
        void SetLayoutShowMode(BrowseMode nShowMode, short nFacingCount);
        /// <summary>
        /// All four values are floats, unlike the int client coordinates used by ScrollView.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x48)]
        void SetViewRect(float left, float top, float width, float height);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x12)]
        void ShowBookmark(bool bShow);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x43)]
        void ShowDocumentInfoDialog();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x11)]
        void ShowStatusBar(bool bShow);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x31)]
        void ShowTitleBar(bool bShow);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x13)]
        void ShowToolBar(bool bShow);
        /// <summary>
        /// DispId 0x10 (16) is also used by PDFPrinter.SetPaperSize, and the two do not clash
        /// because each interface has its own DispId space.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x10)]
        void ShowToolbarButton(short nIndex, bool bShow);
    }
}
