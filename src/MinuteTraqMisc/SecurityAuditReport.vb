' Collects entries for records the user was denied access to, each holding the record's ID, its
' table type, a description and a permission message that defaults to "Access Denied". The whole
' report is stored in the dataset, and restored from it, as a presentation model under one fixed
' key.
Imports MinuteTraqMisc
Imports M2Common
Imports M2Common.DBExtensions
Imports MinuteTraqMisc.Enums

Namespace Global.MinuteTraqMisc
Public Class SecurityAuditReport
  Public Entries As New List(Of SecurityAuditEntry)

  Public Sub AddDeniedObject(entity As IDataRow, description As String, Optional message As String = "Access Denied")
    Entries.Add(New SecurityAuditEntry With {.ID = entity.ID, .TableType = entity.TableType, .Description = description, .PermissionMessage = message})
  End Sub
  Public Sub AddDeniedObject(entity As IEntity, description As String, Optional message As String = "Access Denied")
    Entries.Add(New SecurityAuditEntry With {.ID = entity.ID, .TableType = entity.TableType, .Description = description, .PermissionMessage = message})
  End Sub

  Public Shared Function Load(ds As DB) As SecurityAuditReport
    ' Load and Save must use the same key for the report to round-trip.
    Return LegacyStorageHelper.RetrievePresentationModel(Of SecurityAuditReport)(ds, "SecurityAuditReport")
  End Function
  Public Sub Save(ds As DB)
    LegacyStorageHelper.StorePresentationModel(ds, Me, "SecurityAuditReport")
  End Sub
End Class

Public Class SecurityAuditEntry
  Public Property ID As Long
  Public Property TableType As Enums.M2Table
  Public Property PermissionMessage As String
  Public Property Description As String

End Class
End Namespace
