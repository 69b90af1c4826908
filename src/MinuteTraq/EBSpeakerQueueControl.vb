''' <summary>
''' The clerk's view of the boardroom speaker queue, placed in the main window and handed to
''' EBSpeakerQueueManager and EBSpeakerQueueSyncHelper.
''' </summary>
Public Class EBSpeakerQueueControl

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
