' Wraps one Accela record together with the legislative file it is linked to, if any, and exposes
' the record's fields for display. The record counts as imported when AM_LegiFile has a positive
' ID. IntegrationHelper sets that file when it matches or imports the record, and reads
' RecordNumber to fetch the record's documents.
Imports System.Text

Public Class RecordToLegiFile
    Public Property C_Record As Accela.Web.SDK.Models.Record
    Public Property AM_LegiFile As ElteVia.PresentationModels.MeetingDocModels.MeetingDocHeader
    Public Property ShouldBeImported As Boolean

    Public ReadOnly Property AlreadyImported As Boolean
        Get
            Return AM_LegiFile IsNot Nothing AndAlso AM_LegiFile.ID > 0
        End Get
    End Property

    Public Property ImportedNow As Boolean
    Public ReadOnly Property CustomID As String
        Get
            Return C_Record.customId
        End Get
    End Property
    Public ReadOnly Property RecordNumber As String
        Get
            ' Returns the record's id, not its custom ID; IntegrationHelper passes this value when
            ' it fetches documents and updates conditions.
            Return C_Record.id
        End Get
    End Property
    Public ReadOnly Property Status As String
        Get
            ' A missing status or type object yields an empty string rather than throwing.
            If C_Record.status Is Nothing Then Return String.Empty
            Return C_Record.status.value
        End Get
    End Property
    Public ReadOnly Property ApplicationName As String
        Get
            Return C_Record.name
        End Get
    End Property
    Public ReadOnly Property RecordType As String
        Get
            If C_Record.type Is Nothing Then Return String.Empty
            Return C_Record.type.type
        End Get
    End Property
    Public ReadOnly Property OpenedDate As DateTime
        Get
            Dim result As DateTime
            ' A missing or unparseable opened date yields a fixed tick-count date instead of
            ' throwing; DocumentToAttachment.DocumentUploadedDate uses Parse and throws on such
            ' input.
            If DateTime.TryParse(C_Record.openedDate, result) Then
                Return result
            End If
            Return New DateTime(864000000000L)
        End Get
    End Property

    ''' <summary>
    ''' Builds one "Name = value" line for each field that is present. The file ID line appears only
    ''' once the record is imported, and all addresses follow a single "Address = " prefix on one
    ''' line with no line ending.
    ''' </summary>
    Public Function GetDetailInfo() As String
        Dim strBuilder = New StringBuilder()
        If AlreadyImported Then
            strBuilder.AppendLine("Legi File ID = " & AM_LegiFile.ID)
        End If
        If M2Common.Util.NotNullOrEmpty(C_Record.createdBy) Then
            strBuilder.AppendLine("Created By = " & C_Record.createdBy)
        End If
        If M2Common.Util.NotNullOrEmpty(C_Record.description) Then
            strBuilder.AppendLine("Description = " & C_Record.description)
        End If
        If C_Record.status IsNot Nothing AndAlso M2Common.Util.NotNullOrEmpty(C_Record.status.text) Then
            strBuilder.AppendLine("Status = " & C_Record.status.text)
        End If
        If Not M2Common.Util.IsEmpty(C_Record.addresses) Then
            strBuilder.Append("Address = ")
        End If
        For Each address In M2Common.Util.Ne(C_Record.addresses)
            strBuilder.Append(address.addressLine1).Append(" ").Append(address.addressLine2).Append(" ").Append(address.city).Append(", ").Append(address.state)
        Next
        Return strBuilder.ToString
    End Function


    Public Property Documents As DocumentToAttachment()

    Public Function GetRecordFields() As Dictionary(Of String, String)
        Return RecordExtraFieldsToDictionary.Convert(Me.C_Record)
    End Function

End Class
