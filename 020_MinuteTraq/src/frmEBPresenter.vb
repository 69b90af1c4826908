''' <summary>
''' The e-Boardroom's presentation screen for the room (meeting info, agenda, vote summary,
''' speaker queue: EBPresenterPage), held by the clerk's minutes window.
''' </summary>
Public Class frmEBPresenter

End Class
