Namespace Models.PresentationModels.ApplicationModels
  Public Class BulkOperationResult
    Private ReadOnly mFailedIDs As IEnumerable(Of Integer)
    Friend Sub New(FailedIDs As IEnumerable(Of Integer))
      mFailedIDs = FailedIDs
    End Sub

    ''' <summary>
    ''' Flag indicates that all operations were successful
    ''' </summary>
    Public ReadOnly Property Success As Boolean
      Get
        ' Success is False when the failed list is Nothing, not only when it has entries, so a
        ' missing list never reads as success.
        Return mFailedIDs IsNot Nothing AndAlso Not mFailedIDs.Any
      End Get
    End Property

    ''' <summary>
    ''' List of application ids for which the operation failed
    ''' </summary>
    Public ReadOnly Property FailedIDs As IEnumerable(Of Integer)
      Get
        Return mFailedIDs
      End Get
    End Property
  End Class
End Namespace
