Imports MinuteTraqMisc

Namespace Models.PresentationModels.ApplicationModels
    Partial Public Class ApplicationDetailInternalModel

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
