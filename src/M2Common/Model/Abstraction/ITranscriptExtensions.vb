' Extension methods that tie a transcript to its meeting's minutes in the DB dataset;
' GetMinutesItems first resolves the minutes ID through GetMinutesID.
Namespace Model.Abstraction
	Public Module ITranscriptExtensions
		<Runtime.CompilerServices.Extension>
		Public Function GetMinutesID(oTranscript As ITranscript, ds As DB) As Integer
			' A transcript whose source is not a meeting yields 0; otherwise the MinutesID comes
			' from the Minutes row whose MeetingID matches.
			Return If(oTranscript.MeetingOrEvent.Type <> M2Table.Meeting, 0, ds.Minutes.FindTableRow(Of DB_1_0.MinutesRow)("MeetingID= " & oTranscript.MeetingOrEvent.ID, "", DataViewRowState.CurrentRows).MinutesID)
		End Function
		<Runtime.CompilerServices.Extension>
		Public Function GetMinutesItems(oTranscript As ITranscript, ds As DB) As IEnumerable(Of IWithMediaPoint)
			Return ds.Minutes.FindTableRows(Of DB_1_0.MinutesItemRow)("MinutesID=" & oTranscript.GetMinutesID(ds), "", DataViewRowState.None)
		End Function

	End Module
End Namespace
