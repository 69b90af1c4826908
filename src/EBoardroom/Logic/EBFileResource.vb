' Holds one file resource's metadata and maps it to and from FileResourceMessage and
' FileTransferMessage. The path-based constructor reads size and last-write time from the file on
' disk. FromDTO fills only description, size, permission and resource path, so LocalPath and
' Modified stay unset and IsLocal is false for a received resource. CheckPermission limits
' confidential files to voters and clerks.
Imports EBoardroom.Messages

Namespace Logic
''' <summary>
''' Information about a file resource associated with a chamber's agenda item.
''' </summary>
''' <remarks></remarks>
Public Class EBFileResource
  Implements Mapping.ITransferable(Of FileResourceMessage)

	Public ResourcePath As String
	Public Description As String
	Public Permission As EBFileResourcePermission
	''' <summary>
	''' Should only be read when needed.
	''' </summary>
	''' <remarks></remarks>
	Public LocalPath As String
	Public Modified As Date
	Public FileSize As Long

	Public Function ToDTO() As FileResourceMessage Implements Mapping.ITransferable(Of FileResourceMessage).ToDTO
		Return New Messages.FileResourceMessage With {
			.Description = Description,
			.FileSize = FileSize,
			.Permissions = Permission,
			.ResourcePath = ResourcePath
		}
	End Function

	Public Sub FromDTO(dto As FileResourceMessage) Implements Mapping.ITransferable(Of FileResourceMessage).FromDTO
		Description = dto.Description
		FileSize = dto.FileSize
		Permission = dto.Permissions
		ResourcePath = dto.ResourcePath
	End Sub

	Public Sub New()
	End Sub

	Public Sub New(ByVal ResourcePath As String, ByVal LocalPath As String, ByVal Description As String, ByVal Permission As EBFileResourcePermission)
		Me.ResourcePath = ResourcePath
		Me.LocalPath = LocalPath
		Me.Description = Description
		Me.Permission = Permission
		' FileInfo.Length throws if no file exists at LocalPath, so this constructor fails for a
		' missing file.
		Dim fi As New System.IO.FileInfo(Me.LocalPath)
		Modified = fi.LastWriteTime
		FileSize = fi.Length
	End Sub

	Public ReadOnly Property IsLocal() As Boolean
		Get
			Return Not M2Common.Util.Empty(LocalPath)
		End Get
	End Property

	''' <summary>
	''' Only Confidential resources are restricted, and any other permission returns True. For a
	''' confidential file and a caller who is neither voter nor clerk, it throws when throwException
	''' is set and otherwise returns False.
	''' </summary>
	Public Function CheckPermission(ByVal credentials As CredentialsMessage, ByVal throwException As Boolean) As Boolean
		If Permission = EBFileResourcePermission.Confidential AndAlso
		  (Not credentials.IsVoter AndAlso Not credentials.IsClerk) Then
			If throwException Then
				Throw New Exception("You do not have permissions to view this confidential file.")
			Else
				Return False
			End If
		End If
		Return True
	End Function

  Public Function CreateFileTransferMessage() As FileTransferMessage
    Return New FileTransferMessage With {
      .ResourcePath = ResourcePath,
      .Description = Description,
      .Permissions = Permission,
      .FileSize = FileSize
    }
  End Function

End Class
End Namespace
