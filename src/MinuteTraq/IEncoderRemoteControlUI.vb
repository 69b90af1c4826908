' Declares what an encoder remote control UI handles: explorer bar group clicks and collapsing,
' viewer bar setup with a MediaViewer and label, timer ticks, resizing, error display and
' collection, display refresh, and a media selector popup.
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinExplorerBar

Public Interface IEncoderRemoteControlUI
    Sub HandleGroupClick(ByVal args As GroupEventArgs)
    Sub HandleGroupCollapsing(ByVal e As CancelableGroupEventArgs)

    ReadOnly Property CanOpenMediaViewer() As Boolean

    Property Visible() As Boolean

    Sub SetupViewerBar(ByVal viewer As MediaViewer, ByVal bar As System.Windows.Forms.Control, ByVal label As UltraLabel)

    Sub TimerTick()

    Sub HandleResize()

    Sub ShowErrorsPopup()

    Sub RefreshDisplay()
    Sub PopupViewerMediaSelector(ByVal btn As System.Windows.Forms.Control)
    Sub AddError(ByVal ex As Exception)
End Interface
