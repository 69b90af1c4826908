' Client-side CRUD for other document types through RemoteClientBase. Each call passes only a
' relative path: an ID as the path segment, the empty root for the list and for saving, or "New"
' for a blank template. The server creates that template, so new records start from server-side
' defaults. CreateOrUpdate posts to the root and returns the model that comes back.
Imports LM.Auth.Models
Imports M2Common
Imports MinuteTraqMisc
Imports ElteVia.PresentationModels
Imports ElteVia.PresentationModels.OtherDocumentsModels
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces

Namespace RemoteClient
''' <summary>
''' Remote implementation of the IDocumentTypePresentationService
''' </summary>
Public Class OtherDocumentTypePresentationServiceRemote
    Inherits RemoteClientBase
    Implements IDocumentTypePresentationService


    Public Sub New(connectionInfo As LM.Auth.Models.ConnectionInfo, fnIsConnected As Func(Of Boolean))
        MyBase.New("OtherDocumentType", connectionInfo, fnIsConnected)
    End Sub


    Public Function CreateOrUpdate(model As OtherDocumentTypeView) As OtherDocumentTypeView Implements IDocumentTypePresentationService.CreateOrUpdate
        Return Me.Post(Of OtherDocumentTypeView, OtherDocumentTypeView)("", model)
    End Function

    ''' <summary>
    ''' Overloads is needed because the base class also has a Delete method. Passing a String
    ''' argument makes the call inside resolve to the base version and not back to this one.
    ''' </summary>
    Public Overloads Sub Delete(id As Integer) Implements IDocumentTypePresentationService.Delete
        Me.Delete(id.ToString(), Nothing)
    End Sub

    Public Function GetByID(id As Integer) As OtherDocumentTypeView Implements IDocumentTypePresentationService.GetByID
        Return Me.Get(Of OtherDocumentTypeView)(id.ToString(), Nothing)
    End Function

    Public Function GetList() As IEnumerable(Of OtherDocumentTypeView) Implements IDocumentTypePresentationService.GetList
        ' The array is returned as IEnumerable without being copied.
        Return Me.Get(Of OtherDocumentTypeView())("", Nothing)
    End Function

    Public Function CreateNew() As OtherDocumentTypeView Implements IDocumentTypePresentationService.CreateNew
        Return Me.Get(Of OtherDocumentTypeView)("New", Nothing)
    End Function
End Class

End Namespace
