' Marks a legi file abandoned or completed by ID, each call returning Boolean.
#Region "Imports"

#End Region

Namespace BLL
Public Interface ILegiFileService
    Function SetLegiFileFileAbandoned(legiFileId As Integer) As Boolean
    Function SetLegiFileFileCompleted(legiFileId As Integer) As Boolean

End Interface
End Namespace
