Imports M2Common
Imports ElteVia.Models.PresentationModels.MeetingDocTypeModels
Imports ElteVia.PresentationServiceInterfaces

Namespace RemoteClient
''' <summary>
''' Remote client for processing MeetingDocType related requests
''' </summary>
Public Class MeetingDocTypePresentationServiceRemote
    Inherits RemoteClientBase
    Implements IMeetingDocTypePresentationService

    Public Sub New(connectionInfo As LM.Auth.Models.ConnectionInfo, fnIsConnected As Func(Of Boolean))
        MyBase.New("MeetingDocType", connectionInfo, fnIsConnected)
    End Sub


    ''' <summary>
    ''' Returns the document type with the specified ID
    ''' </summary>
    Public Function GetByID(ID As Integer) As MeetingDocTypeModel Implements IMeetingDocTypePresentationService.GetByID
        ' ID becomes the path segment, e.g. 7 gives "7".
        Return Me.Get(Of MeetingDocTypeModel)(ID.ToString(), Nothing)
    End Function

    ''' <summary>
    ''' Loads the document type with the specified ID asynchronously
    ''' </summary>
    Public Sub GetByIDAsync(ID As Integer, fnResponse As Action(Of MeetingDocTypeModel), fnError As Action(Of Exception))
        ' Nothing is returned; the model reaches fnResponse and any failure goes to fnError.
        Me.GetAsync(Of MeetingDocTypeModel)(ID.ToString(), fnResponse, fnError)
    End Sub

    ''' <summary>
    ''' Updates the document type provided (if ID is present), otherwise creates a new one
    ''' </summary>
    ''' <returns>The created/updated document type</returns>
    Public Function Update(model As MeetingDocTypeModel) As MeetingDocTypeModel Implements IMeetingDocTypePresentationService.Update
        ' Posts to the controller root; the ID in the model decides create versus update.
        Return Me.Post(Of MeetingDocTypeModel, MeetingDocTypeModel)("", model)
    End Function

    ''' <summary>
    ''' Creates a new meeting doc type model
    ''' </summary>
    Public Function GetNewMeetingDocType() As MeetingDocTypeModel Implements IMeetingDocTypePresentationService.GetNewMeetingDocType
        ' Asks the server for the blank model so its defaults are the server's.
        Return Me.Get(Of MeetingDocTypeModel)("New", Nothing)
    End Function

End Class
End Namespace
