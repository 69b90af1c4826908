''' <summary>
''' ID-based row lookups on typed tables. A positive ID is found by primary key; otherwise the
''' table's first row is taken, and a row of the wrong type yields Nothing. Lookups for resolutions,
''' attachments, communications and meetings never return Nothing: when no row has the ID, they
''' build a TypedLookup holding the ID and the table kind.
''' </summary>
Public Module TableExtensions
	<System.Runtime.CompilerServices.Extension()>
	Public Function GetRowByIDOrFirst(Of T As Class)(ByVal oTable As DataTable, ByVal ID As Long) As T

		' An ID of zero or less means "take the first row", and an empty table then throws.
		If ID > 0 Then
			Return TryCast(oTable.Rows.Find(ID), T)
		Else
			Return TryCast(oTable.Rows(0), T)
		End If

	End Function
	<System.Runtime.CompilerServices.Extension()>
	Public Function GetResolutionDataRow(oTable As DB_1_0.ResolutionDataTable, ID As Long) As IDataRow
		Dim oRow = oTable.FindByResolutionID(ID)
		If oRow IsNot Nothing Then Return oRow
		' This placeholder stands in for the missing row, so callers still get an IDataRow that
		' names the table and the ID they asked for.
		Return New Model.Abstraction.TypedLookup With {.ID = ID, .Type = M2Table.Resolution}
	End Function
	<System.Runtime.CompilerServices.Extension()>
	Public Function GetAttachmentDataRow(oTable As DB_1_0.AttachmentDataTable, ID As Long) As IDataRow
		Dim oRow = oTable.FindByAttachmentID(ID)
		If oRow IsNot Nothing Then Return oRow
		Return New Model.Abstraction.TypedLookup With {.ID = ID, .Type = M2Table.Attachment}
	End Function

	<System.Runtime.CompilerServices.Extension()>
	Public Function GetCommunicationDataRow(oTable As DB_1_0.CommunicationDataTable, ID As Long) As IDataRow
		Dim oRow = oTable.FindByCommunicationID(ID)
		If oRow IsNot Nothing Then Return oRow
		Return New Model.Abstraction.TypedLookup With {.ID = ID, .Type = M2Table.Communication}
	End Function

	<System.Runtime.CompilerServices.Extension()>
	Public Function GetMeetingDataRow(oTable As DB_1_0.MeetingDataTable, ID As Long) As IDataRow
		Dim oRow = oTable.FindByMeetingID(ID)
		If oRow IsNot Nothing Then Return oRow
		Return New Model.Abstraction.TypedLookup With {.ID = ID, .Type = M2Table.Meeting}
	End Function

End Module
