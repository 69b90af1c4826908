' Keeps file resources keyed by their resource path and rebuilds the whole set from a
' FileResourceListMessage.
Imports EBoardroom.Messages

Namespace Logic
''' <summary>
''' A list of file resources associated with a chamber's agenda item.
''' </summary>
''' <remarks></remarks>
Public Class FileResourceList
  Inherits Dictionary(Of String, EBFileResource)
  Implements Mapping.ITransferable(Of FileResourceListMessage)

  Public Function ToDTO() As FileResourceListMessage Implements Mapping.ITransferable(Of FileResourceListMessage).ToDTO
    Return New FileResourceListMessage With {
      .Files = M2Common.Util.SelectArray(Values, Function(o) o.ToDTO())
    }
	End Function

	Public Sub FromDTO(message As FileResourceListMessage) Implements Mapping.ITransferable(Of FileResourceListMessage).FromDTO
		' Clearing first makes the message the complete list. Two files with the same ResourcePath
		' make Add throw an ArgumentException.
		Clear()
		For Each r In message.Files
      Dim item As New EBFileResource()
      item.FromDTO(r)
      Add(r.ResourcePath, item)
    Next
	End Sub
End Class
End Namespace
