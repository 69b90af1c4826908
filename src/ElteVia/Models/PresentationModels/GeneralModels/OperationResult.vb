' Builds the result of a create, delete, conflict or bad-request operation as an ID, a readable
' status text and an HTTP status code. Callers use the shared factory methods. StatusCode defaults
' to OK and is left out of the JSON output, so only ID and Status are serialized.
Imports System.Net
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels
Imports Newtonsoft.Json

Namespace Models.PresentationModels.GeneralModels
Public Class OperationResult
    Public ID As Long
    Public Status As String

    <JsonIgnore()> _
    Public StatusCode As HttpStatusCode = HttpStatusCode.OK   'OK by default
    
    Public Shared Function Created(newRecord As TypedLookup) As OperationResult

        ' Passes on the lookup's own ID and table type, so newRecord must not be Nothing.
        Return Created(newRecord.ID, newRecord.TableType)

    End Function

    Public Shared Function Created(id As Long, tableType As M2Table) As OperationResult

        ' For id 5 the text is "A new " followed by the enum member's name and then " was created
        ' with ID #5".
        Return New OperationResult() With {
                .ID = id,
                .Status = "A new " & tableType.ToString & " was created with ID #" & id,
                .StatusCode = HttpStatusCode.Created
        }

    End Function

    Public Shared Function Deleted(id As Long, tableType As M2Table) As OperationResult

        ' A deletion keeps the default OK status code.
        Return New OperationResult() With {
                .ID = id,
                .Status = tableType.ToString() & " #" & id & " was deleted"
        }

    End Function

    Public Shared Function Conflict(conflictingID As Integer, message As String) As OperationResult

        Return New OperationResult() With {
                .ID = conflictingID,
                .Status = message,
                .StatusCode = HttpStatusCode.Conflict
        }

    End Function

    Public Shared Function BadRequest(id As Long, tableType As M2Table, message As String) As OperationResult

        Return New OperationResult() With {
                .ID = id,
                .Status = message,
                .StatusCode = HttpStatusCode.BadRequest
        }
    End Function
End Class
End Namespace
