Imports MinuteTraqMisc

Namespace Models.PresentationModels.ApplicationModels
    Partial Public Class ApplicationDetailInternalModel

        ' The values behind the read-only properties; nothing on the client sets them.
        Private ReadOnly mAttachmentID As Integer
        Private ReadOnly mUpdatedUserID As Integer
        Private ReadOnly mCurrentUserInWorkflow As Boolean
        Private ReadOnly mAgendaItemID As Integer?
        Private ReadOnly mAgendaItemRouting As Enums.AgendaRouting

        ''' <summary>
        ''' The numeric ID is ApplicationID; ID is its lettered text form.
        ''' </summary>
        Private Property IWithIDInt_ID As Integer Implements IWithIDInt.ID
            Get
                Return ApplicationID
            End Get
            Set(value As Integer)
                ApplicationID = value
            End Set
        End Property

    End Class
End Namespace
