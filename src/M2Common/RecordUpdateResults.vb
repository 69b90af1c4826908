' Gathers the exceptions raised by record operations and a result type telling whether a saved
' record was created or updated. The RecordUpdateResult module wraps each failure kind in a throw
' helper, so callers raise not-found, conflict, permission and invalid-request errors with
' consistent messages. The generic class pairs a row with its action, and CreatedOrUpdated picks
' the action by comparing row IDs before and after a save.
Imports System
Imports System.Data

Public Class RecordNotFoundException
    Inherits Exception

    Public Sub New(ByVal sMessage As String)
        MyBase.New(sMessage)
    End Sub

    Public Sub New(ByVal id As Long)
        MyBase.New("The record with ID #" & id & " was not found.")
    End Sub
End Class

Public Class RecordConflictsException
    Inherits Exception

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

End Class

Public Module RecordUpdateResult
    ''' <summary>
    ''' This overload builds its message from the record type and ID; the single-argument overload
    ''' below passes the caller's message through unchanged.
    ''' </summary>
    Public Sub ThrowNotFoundError(ByVal sRecordType As String, ByVal id As String)
        Throw New RecordNotFoundException("The requested " & sRecordType & " with ID " & id & " was not found")
    End Sub

    Public Sub ThrowConflictError(ByVal message As String)
        Throw New RecordConflictsException(message)
    End Sub

    ''' <summary>
    ''' A missing item counts as a malformed request, so this raises InvalidOperationException
    ''' rather than a not-found error.
    ''' </summary>
    Public Sub ThrowErrorIfEmpty(ByVal oItem As Object, ByVal sRecordType As String)
        If oItem Is Nothing Then
            Throw New InvalidOperationException("A " & sRecordType & " was not included in the Request")
        End If
    End Sub

    Public Sub ThrowNotFoundError(ByVal sMessage As String)
        Throw New RecordNotFoundException(sMessage)
    End Sub

    Public Sub ThrowPermissionError(ByVal sMessage As String)
        ' A message that Util.IsNullOrEmpty reports as empty is replaced with the default text, so
        ' the exception always carries a message.
        If Util.IsNullOrEmpty(sMessage) = True Then
            sMessage = "Access Denied"
        End If

        Throw New UnauthorizedException(sMessage)
    End Sub

    Public Sub ThrowInvalidRequestError(ByVal sMessage As String)
        Throw New InvalidOperationException(sMessage)
    End Sub

    Public Sub ThrowInvalidRequestError(ByVal sMessage As String, ByVal oError As Exception)
        Throw New InvalidOperationException(sMessage, oError)
    End Sub

    Public Sub ThrowErrorIfNotFound(ByVal oTable As DataTable, ByVal id As Long)
        ' DataRowCollection.Find looks rows up by primary key, so the table must have one defined;
        ' otherwise Find itself throws instead of this helper.
        If oTable.Rows.Find(id) Is Nothing Then
            RecordUpdateResult.ThrowNotFoundError("The record with id " & id & " was not found in table " & oTable.TableName)
        End If
    End Sub
End Module

Public Class RecordUpdateResult(Of T As IDataRow)

    Public Property Record As T

    Public Property Action As RecordUpdateAction

    Public Property [Error] As System.Exception

    Public Shared Function Created(ByVal oItem As T) As RecordUpdateResult(Of T)
        Return New RecordUpdateResult(Of T) With {
            .Action = RecordUpdateAction.Created,
            .Record = oItem
        }
    End Function

    Public Shared Function Updated(ByVal oItem As T) As RecordUpdateResult(Of T)
        Return New RecordUpdateResult(Of T) With {
            .Action = RecordUpdateAction.Updated,
            .Record = oItem
        }
    End Function

    ''' <summary>
    ''' Example: original ID 0 and new ID 42 gives Created; original 42 and new 42 gives Updated;
    ''' original 42 with new 43, or original 0 with new 0, raises an invalid-request error.
    ''' </summary>
    Public Shared Function CreatedOrUpdated(ByVal oOriginalRow As IDataRow, ByVal oNewRow As T) As RecordUpdateResult(Of T)
        If oNewRow Is Nothing Then _
            ThrowNotFoundError("No record was updated")

        If oOriginalRow.ID <= 0 AndAlso oNewRow.ID > 0 Then
            Return Created(oNewRow)
        ElseIf oOriginalRow.ID > 0 AndAlso oNewRow.ID = oOriginalRow.ID Then
            Return Updated(oNewRow)
        Else
            ThrowInvalidRequestError("ID of original row does not match ID of new row. Original=" & oOriginalRow.Summarize & ", New=" & oNewRow.Summarize)
            ' ThrowInvalidRequestError always throws, so this return is never reached.
            Return Nothing
        End If
    End Function
End Class
