// Stand-in for the Foxit PDF SDK ActiveX type library (interop namespace FoxitPDFSDKProLib): the
// event side that 004's _DFoxitPDFSDKEvents_EventProvider uses but the repository does not hold:
// one handler delegate per event of the control's outgoing interface, the event interface the
// provider implements, and the sink helper whose cookie and handler fields the provider's
// add_/remove_ methods fill and match. The provider only stores handlers, so the parameter lists
// are those of the same-named events of the ceTe viewer's interop (010); the events that viewer
// lacks take none.
namespace FoxitPDFSDKProLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The event interface of the control's outgoing events. The provider exposes its add_/remove_
    /// pairs as plain methods, so this declares no members of its own.
    /// </summary>
    [ComVisible(false)]
    public interface _DFoxitPDFSDKEvents_Event
    {
    }

    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_BeforeDrawEventHandler(int dc);
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_AfterDrawEventHandler(int dc);
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnZoomChangeEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnPageChangeEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnOpenPasswordEventHandler([MarshalAs(UnmanagedType.BStr)] ref string Password, ref bool cancel);
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnHyperLinkEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnSearchProgressEventHandler(int pageNumber, int PageCount);
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnOpenDocumentEventHandler([MarshalAs(UnmanagedType.BStr)] string FilePath);
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_CustomFileGetSizeEventHandler(ref int size);
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_CustomFileGetBlockEventHandler(int pos, int pBuf, int size);
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnContextMenuIndexEventHandler(short nIndex);
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnDocumentChangeEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnClickEventHandler(int hWnd, int ClientX, int ClientY);
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnDbClickEventHandler(int hWnd, int ClientX, int ClientY);
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnRButtonClickEventHandler(int hWnd, int ClientX, int Client);
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnCloseDocumentEventHandler([MarshalAs(UnmanagedType.BStr)] string FilePath);
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnOpenFileEventHandler(short Error);
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnDownLoadFinishEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_FormFieldErrorEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnFilePathInvalidateEventHandler([MarshalAs(UnmanagedType.BStr)] string WarnString);
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnShowSavePromptEventHandler(ref bool bShow, ref short nResult);
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnErrorOccurredEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnUploadFinishEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnTextHyperLinkEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnAddMenuItemActionEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnExcuteMenuItemEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnDoGoToRActionEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnErrorOccuredEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnAnnotCreatedEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnAnnotDeletedEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnAnnotModifiedEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnAnnotReplyCreatedEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnAnnotReplyDeletedEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnAnnotReplyModifiedEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnAnnotLButtonDownEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnAnnotPosChangedEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnAnnotLButtonUpEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnAnnotRButtonDownEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnAnnotRButtonUpEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnAnnotLButtonDbClickEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnAnnotMovingEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnAnnotMouseEnterEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnAnnotMouseExitEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnSetSignatureInfoEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnSigningEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnVerifyingEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnShowSignaturePropertyDialogEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_CreateImpressionEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnFetchAsyncFileDataEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnCurPageIndexChangedEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnSigContextMenuIndexEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnPagesContextMenuIndexEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnBookmarkContextMenuIndexEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnFormFieldClickEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnFormFieldKeyDownEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnFormFieldKeyUpEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnSetFocusEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnKillFocusEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnDbClickExEventHandler();
    [ComVisible(false)] public delegate void _DFoxitPDFSDKEvents_OnRButtonClickExEventHandler();

    /// <summary>
    /// One sink per registration: the provider advises it, keeps the cookie in m_dwCookie and the
    /// handler in the field of the event it was added for; every other field stays null.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _DFoxitPDFSDKEvents_SinkHelper
    {
        /// <summary>
        /// Unlike the sink helper that the .NET type library importer generates, which implements
        /// the control's event interface and has one method per event that calls the matching
        /// delegate field when it is set, this stub holds only the cookie and delegate fields and
        /// has no event methods of its own.
        /// </summary>
        public int m_dwCookie;

        public _DFoxitPDFSDKEvents_BeforeDrawEventHandler m_BeforeDrawDelegate;
        public _DFoxitPDFSDKEvents_AfterDrawEventHandler m_AfterDrawDelegate;
        public _DFoxitPDFSDKEvents_OnZoomChangeEventHandler m_OnZoomChangeDelegate;
        public _DFoxitPDFSDKEvents_OnPageChangeEventHandler m_OnPageChangeDelegate;
        public _DFoxitPDFSDKEvents_OnOpenPasswordEventHandler m_OnOpenPasswordDelegate;
        public _DFoxitPDFSDKEvents_OnHyperLinkEventHandler m_OnHyperLinkDelegate;
        public _DFoxitPDFSDKEvents_OnSearchProgressEventHandler m_OnSearchProgressDelegate;
        public _DFoxitPDFSDKEvents_OnOpenDocumentEventHandler m_OnOpenDocumentDelegate;
        public _DFoxitPDFSDKEvents_CustomFileGetSizeEventHandler m_CustomFileGetSizeDelegate;
        public _DFoxitPDFSDKEvents_CustomFileGetBlockEventHandler m_CustomFileGetBlockDelegate;
        public _DFoxitPDFSDKEvents_OnContextMenuIndexEventHandler m_OnContextMenuIndexDelegate;
        public _DFoxitPDFSDKEvents_OnDocumentChangeEventHandler m_OnDocumentChangeDelegate;
        public _DFoxitPDFSDKEvents_OnClickEventHandler m_OnClickDelegate;
        public _DFoxitPDFSDKEvents_OnDbClickEventHandler m_OnDbClickDelegate;
        public _DFoxitPDFSDKEvents_OnRButtonClickEventHandler m_OnRButtonClickDelegate;
        public _DFoxitPDFSDKEvents_OnCloseDocumentEventHandler m_OnCloseDocumentDelegate;
        public _DFoxitPDFSDKEvents_OnOpenFileEventHandler m_OnOpenFileDelegate;
        public _DFoxitPDFSDKEvents_OnDownLoadFinishEventHandler m_OnDownLoadFinishDelegate;
        public _DFoxitPDFSDKEvents_FormFieldErrorEventHandler m_FormFieldErrorDelegate;
        public _DFoxitPDFSDKEvents_OnFilePathInvalidateEventHandler m_OnFilePathInvalidateDelegate;
        public _DFoxitPDFSDKEvents_OnShowSavePromptEventHandler m_OnShowSavePromptDelegate;
        public _DFoxitPDFSDKEvents_OnErrorOccurredEventHandler m_OnErrorOccurredDelegate;
        public _DFoxitPDFSDKEvents_OnUploadFinishEventHandler m_OnUploadFinishDelegate;
        public _DFoxitPDFSDKEvents_OnTextHyperLinkEventHandler m_OnTextHyperLinkDelegate;
        public _DFoxitPDFSDKEvents_OnAddMenuItemActionEventHandler m_OnAddMenuItemActionDelegate;
        public _DFoxitPDFSDKEvents_OnExcuteMenuItemEventHandler m_OnExcuteMenuItemDelegate;
        public _DFoxitPDFSDKEvents_OnDoGoToRActionEventHandler m_OnDoGoToRActionDelegate;
        public _DFoxitPDFSDKEvents_OnErrorOccuredEventHandler m_OnErrorOccuredDelegate;
        public _DFoxitPDFSDKEvents_OnAnnotCreatedEventHandler m_OnAnnotCreatedDelegate;
        public _DFoxitPDFSDKEvents_OnAnnotDeletedEventHandler m_OnAnnotDeletedDelegate;
        public _DFoxitPDFSDKEvents_OnAnnotModifiedEventHandler m_OnAnnotModifiedDelegate;
        public _DFoxitPDFSDKEvents_OnAnnotReplyCreatedEventHandler m_OnAnnotReplyCreatedDelegate;
        public _DFoxitPDFSDKEvents_OnAnnotReplyDeletedEventHandler m_OnAnnotReplyDeletedDelegate;
        public _DFoxitPDFSDKEvents_OnAnnotReplyModifiedEventHandler m_OnAnnotReplyModifiedDelegate;
        public _DFoxitPDFSDKEvents_OnAnnotLButtonDownEventHandler m_OnAnnotLButtonDownDelegate;
        public _DFoxitPDFSDKEvents_OnAnnotPosChangedEventHandler m_OnAnnotPosChangedDelegate;
        public _DFoxitPDFSDKEvents_OnAnnotLButtonUpEventHandler m_OnAnnotLButtonUpDelegate;
        public _DFoxitPDFSDKEvents_OnAnnotRButtonDownEventHandler m_OnAnnotRButtonDownDelegate;
        public _DFoxitPDFSDKEvents_OnAnnotRButtonUpEventHandler m_OnAnnotRButtonUpDelegate;
        public _DFoxitPDFSDKEvents_OnAnnotLButtonDbClickEventHandler m_OnAnnotLButtonDbClickDelegate;
        public _DFoxitPDFSDKEvents_OnAnnotMovingEventHandler m_OnAnnotMovingDelegate;
        public _DFoxitPDFSDKEvents_OnAnnotMouseEnterEventHandler m_OnAnnotMouseEnterDelegate;
        public _DFoxitPDFSDKEvents_OnAnnotMouseExitEventHandler m_OnAnnotMouseExitDelegate;
        public _DFoxitPDFSDKEvents_OnSetSignatureInfoEventHandler m_OnSetSignatureInfoDelegate;
        public _DFoxitPDFSDKEvents_OnSigningEventHandler m_OnSigningDelegate;
        public _DFoxitPDFSDKEvents_OnVerifyingEventHandler m_OnVerifyingDelegate;
        public _DFoxitPDFSDKEvents_OnShowSignaturePropertyDialogEventHandler m_OnShowSignaturePropertyDialogDelegate;
        public _DFoxitPDFSDKEvents_CreateImpressionEventHandler m_CreateImpressionDelegate;
        public _DFoxitPDFSDKEvents_OnFetchAsyncFileDataEventHandler m_OnFetchAsyncFileDataDelegate;
        public _DFoxitPDFSDKEvents_OnCurPageIndexChangedEventHandler m_OnCurPageIndexChangedDelegate;
        public _DFoxitPDFSDKEvents_OnSigContextMenuIndexEventHandler m_OnSigContextMenuIndexDelegate;
        public _DFoxitPDFSDKEvents_OnPagesContextMenuIndexEventHandler m_OnPagesContextMenuIndexDelegate;
        public _DFoxitPDFSDKEvents_OnBookmarkContextMenuIndexEventHandler m_OnBookmarkContextMenuIndexDelegate;
        public _DFoxitPDFSDKEvents_OnFormFieldClickEventHandler m_OnFormFieldClickDelegate;
        public _DFoxitPDFSDKEvents_OnFormFieldKeyDownEventHandler m_OnFormFieldKeyDownDelegate;
        public _DFoxitPDFSDKEvents_OnFormFieldKeyUpEventHandler m_OnFormFieldKeyUpDelegate;
        public _DFoxitPDFSDKEvents_OnSetFocusEventHandler m_OnSetFocusDelegate;
        public _DFoxitPDFSDKEvents_OnKillFocusEventHandler m_OnKillFocusDelegate;
        public _DFoxitPDFSDKEvents_OnDbClickExEventHandler m_OnDbClickExDelegate;
        public _DFoxitPDFSDKEvents_OnRButtonClickExEventHandler m_OnRButtonClickExDelegate;
    }
}
