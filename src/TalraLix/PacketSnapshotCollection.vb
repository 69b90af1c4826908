Imports M2Common
Imports M2Common.M2Table

Imports MinuteTraqMisc
imports MinuteTraqMisc.LookupModels
Imports Newtonsoft.Json

''' <summary>
''' This object keeps track of which snapshots were used to create the attachments for a given output letter.
''' It's necessary to keep an accurate history of the snapshots used because some attachments are only generated
''' when the "Regenerate attachments" checkbox is checked, so we may need to re-use the old snapshots in order
''' to keep the output Word docs consistent.
''' </summary>
''' <remarks></remarks>
Public Class PacketSnapshotCollection
  ''' <summary>
  ''' The dataset is not serialized; FromDataset reattaches it after loading, so a deserialized
  ''' instance has none until then.
  ''' </summary>
  <JsonIgnore>
  Private mDS As DB

  ''' <summary>
  ''' Every attachment needs to be generated based on a renderingsnapshot and (if applicable) a dataentrysnapshot.
  ''' Here, we map from the key of the thing getting snapshotted (Docket group, Prop, Client, etc.) along with the
  ''' doctype (Roles, ZCompS, etc.) in order to locate the snapshot that was used to generate that attachment.
  ''' </summary>
  ''' <remarks></remarks>
  Public Snapshots As New List(Of PacketSnapshot)

  Public Sub New(ds As DB)
    mDS = ds
  End Sub

  ''' <summary>
  ''' Attempts to find a PacketSnapshotCollection object in the dataset.  Returns nothing if <paramref name="createIfNotFound"/>
  ''' is false and such an object isn't fond.  If <paramref name="createIfNotFound"/> is true and not object is found, 
  ''' just returns an empty object.
  ''' </summary>
  ''' <param name="ds"></param>
  ''' <param name="createIfNotFound"></param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Shared Function FromDataset(ds As DB, createIfNotFound As Boolean) As PacketSnapshotCollection
    ' This key must match the one StoreInDataset writes, or stored collections are never found.
    Dim res = LegacyStorageHelper.RetrievePresentationModel(Of PacketSnapshotCollection)(ds, "ExtraSnapshots")
    If res IsNot Nothing Then
      res.mDS = ds
      ' mDS must be set first, since AdjustSnapshotIDs looks rows up in it.
      res.AdjustSnapshotIDs()
    ElseIf createIfNotFound Then
      res = New PacketSnapshotCollection(ds)
    End If
    Return res
  End Function

  ''' <summary>
  ''' Stores this object in a globally accesible place (ds.Sys in most cases,
  ''' due to need for access from object-lookup/object-appearance).
  ''' </summary>
  ''' <param name="ds"></param>
  ''' <remarks></remarks>
  Public Sub StoreInDataset(ds As DB)
    LegacyStorageHelper.StorePresentationModel(ds, Me, "ExtraSnapshots")
  End Sub

  ''' <summary>
  ''' Returns true if we have a snapshot associated with the given object. 
  ''' </summary>
  ''' <param name="id">ID of the object we want to look up.</param>
  ''' <param name="table">Type of object (Docket,Client,Prop, etc.)</param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Function Contains(id As Long, table As M2Table) As Boolean
    Dim key As New TypedLookup(id, table)
    ' The docType is ignored here, so an entry of any docType for the object counts.
    Return (Snapshots.Any(Function(s) s.Key.Equals(key)))
  End Function

  ''' <summary>
  ''' Returns the snapshot associated with the given object and docType (rendering vs data entry 
  ''' snapshots are tracked separately).
  ''' </summary>
  ''' <param name="id">ID of the object we want to look up.</param>
  ''' <param name="table">Type of object (Docket,Client,Prop, etc.)</param>
  ''' <param name="docType">Type of document (Shared, Roles, ClientS, etc.)</param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Function TryGet(id As Long, table As M2Table, docType As TemplateSetDocType) As DB_1_0.SnapshotRow
    Dim key As New TypedLookup(id, table)
    Dim res As DB_1_0.SnapshotRow = Nothing
    Dim oRec = Snapshots.FirstOrDefault(Function(s) s.Key.Equals(key) AndAlso s.DocType = docType)
    If oRec IsNot Nothing Then
      ' An entry whose row is no longer in the dataset still yields Nothing.
      res = mDS.Snapshot.FindBySnapshotID(oRec.SnapshotID)
    End If
    Return res
  End Function

  ''' <summary>
  ''' Associates a given record with the given snapshot. Adds entries like (Docket 723, Roles, Snapshot #44) to the list of associations.
  ''' </summary>
  ''' <param name="id">ID of the object whose snapshot we want to give an entry in the record for.</param>
  ''' <param name="table">Table for the object whose snapshot we want to give an entry in the record for.</param>
  ''' <param name="docType">DocType of the snapshot we want to record with this function.	</param>
  ''' <param name="snapshot">Snapshot to record (after this call, looking it up in this snapshot record will return the given snapshot).</param>
  ''' <remarks></remarks>
  Public Sub Add(id As Long, table As Enums.M2Table, docType As TemplateSetDocType, snapshot As DB_1_0.SnapshotRow)
    ' No duplicate check is made, so TryGet returns the first entry added for a key and docType.
    ' CInt throws an OverflowException if the ID exceeds the Integer range.
    Dim oRec = New PacketSnapshot With {.Key = New TypedLookup(id, table), .SnapshotID = CInt(snapshot.ID), .DocType = docType}
    Snapshots.Add(oRec)
  End Sub


  ''' <summary>
  ''' Goes through the snapshot IDs and checks them against the rows in the database to make sure they match up (that IDs 
  ''' aren't deleted, and the IDs that *were* deleted and then re-added match up properly).
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub AdjustSnapshotIDs()
    For Each pckSnapshot In Snapshots
      Dim oRow As DB_1_0.SnapshotRow
      If (pckSnapshot.SnapshotID > 0) Then
        oRow = mDS.Snapshot.FindBySnapshotID(pckSnapshot.SnapshotID)
        ' A positive ID whose row is missing, deleted or detached becomes 0 and is dropped below.
        If oRow Is Nothing OrElse oRow.RowState = DataRowState.Deleted OrElse oRow.RowState = DataRowState.Detached Then
          pckSnapshot.SnapshotID = 0
        End If
      Else
        ' A non-positive ID is looked up among original row versions, and the row's current
        ' SnapshotID replaces it; for example, a stored -3 whose row now has ID 57 becomes 57.
        oRow = DBExtensions.FindTableRow(Of DB_1_0.SnapshotRow)(mDS.Snapshot, "SnapshotID=" & pckSnapshot.SnapshotID, "", DataViewRowState.OriginalRows)
        If oRow IsNot Nothing Then
          pckSnapshot.SnapshotID = oRow.SnapshotID
        End If
      End If
    Next
    ' Entries left at 0 are removed, but a negative ID with no matching row is kept unchanged.
    Snapshots = Snapshots.Where(Function(s) s.SnapshotID <> 0).ToList()
  End Sub

  ''' <summary>
  ''' A shortcut function that determines the path to the document in our local config that would have been its output path
  ''' when this collection was created.
  ''' </summary>
  ''' <param name="id">ID of the object whose path we want to look up.</param>
  ''' <param name="table">Table of the object whose path we want to look up.</param>
  ''' <param name="docType">DocType of the snapshot whose path we want to look up.</param>
  ''' <returns>The path where the document exists, locally, if it exists in this collection.  Returns nothing if it does not exist locally.</returns>
  ''' <remarks></remarks>
  Public Function GetLocalPath(id As Long, table As Enums.M2Table, docType As TemplateSetDocType) As String
    Return TryGet(id, table, docType)?.GetFilePath(DataFileType.Attachment, False)
  End Function

End Class

''' <summary>
''' This object keeps track of a snapshot associated with a specific object, docType combo.
''' </summary>
''' <remarks></remarks>
Public Class PacketSnapshot
  Public Key As TypedLookup
  Public SnapshotID As Integer
  Public DocType As TemplateSetDocType
End Class
