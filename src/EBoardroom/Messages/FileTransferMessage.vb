' Announces a file transfer with its resource path, description, permission and total size.
Imports System.Runtime.Serialization

Namespace Messages
    <Serializable()> _
    Public Class FileTransferMessage
        Implements IEBoardroomMessage

#Region "Serialized Properties"
        ''' <summary>
        ''' Each new instance gets a fresh ID; unlike the properties below, this field has no
        ''' DataMember attribute.
        ''' </summary>
        Public FileTransferID As Guid = Guid.NewGuid()
        <DataMember()>
        Public Property ResourcePath As String
        <DataMember()>
        Public Property Description As String
        <DataMember()>
        Public Property Permissions As EBFileResourcePermission
        <DataMember()>
        Public Property FileSize As Long

#End Region

    End Class
End Namespace
