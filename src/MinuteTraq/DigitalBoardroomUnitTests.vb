' Test fixture that fills a meeting's minutes with generated speakers, each signed up for random
' "other reports" items. TestAWholeBunchOfSpeakers signs in as admin, merges minutes for meeting
' 1678 into a fresh dataset, finds that minutes row and hands it to AddSpeakersToRandomItems.
' AddABunchOfSpeakers exposes the same routine to other code that already has a handler and a
' minutes row. The routine clears the handler's existing speakers before adding new ones.
Imports M2Common
Imports M2Common.DB_1_0
Imports ElteVia.PresentationModels.SpeakerSignupModels
Imports NUnit.Framework
Imports MinuteTraqMisc
Imports MinuteTraq.Tests

<TestFixture()>
Public Class DigitalBoardroomUnitTests
    <TestCase, Category("Digital Boardroom Refactoring")>
    Sub TestAWholeBunchOfSpeakers()
        Tests.ClientTestHelper.InitDataAsAdmin()
        Dim ds As New DB
        Dim minutesId As Integer = 1678
        ds.Merge(Main.Data.MinutesGet(0, minutesId))
        Dim handler As New SpeakerSignupHandler(Nothing)
        ' The filter matches MeetingID against the same number that was passed to MinutesGet.
        Dim minutes = ds.Minutes.FindTableRow(Of MinutesRow)("MeetingID=" & minutesId, "", DataViewRowState.CurrentRows)
        AddSpeakersToRandomItems(handler, minutes, 100, 5)
    End Sub

    Public Shared Sub AddABunchOfSpeakers(ByVal minutesRow As M2Common.DB_1_0.MinutesRow, ByVal speakerHandler As SpeakerSignupHandler, ByVal speakers As Integer, ByVal itemsPerSpeaker As Integer)
        AddSpeakersToRandomItems(speakerHandler, minutesRow, speakers, itemsPerSpeaker)
    End Sub

    Private Shared Sub AddSpeakersToRandomItems(ByVal handler As SpeakerSignupHandler, ByVal minutes As MinutesRow, ByVal speakers As Integer, ByVal itemsPerSpeaker As Integer)
        'Put app into a ready state.

        Dim i As Integer = 1
        ' Existing speakers are flagged deleted and dropped from the auto-filler, so only the
        ' generated speakers remain active in the handler.
        For Each s In handler.SpeakerCollection
            s.WasDeleted = True
            handler.AutoFiller.Remove(s)
        Next

        'Create a bunch of speakes
        While i <= speakers
            ' Each speaker takes its ID from the collection's NextNewID and is named "Speaker #1",
            ' "Speaker #2" and so on, up to the requested count.
            Dim newSpeakerView As SpeakerSignupOutlineView = New SpeakerSignupOutlineView With _
                    {.Date = DateTime.Now, _
                     .ID = handler.SpeakerCollection.NextNewID(), _
                     .ContactInfo = New SpeakerContactInfo With {.Name = "Speaker #" & i}, _
                     .Meeting = New MinuteTraqMisc.LookupModels.Lookup(minutes.MeetingID)}


            'assign items
            Dim minutesItems As List(Of MinutesItemRow) = CType(minutes.DS, DB_1_0).MinutesItem.FindTableRows("MinutesID=" & minutes.ID & " AND MinutesItemTypeID=" & M2Common.MinutesItemType.OtherReports, "", DataViewRowState.None).ToList
            ' The range is inclusive, so it runs itemsPerSpeaker + 1 times; with 5 a speaker can
            ' get up to 6 items.
            For x As Integer = 0 To itemsPerSpeaker
                ' When fewer items exist than requested, the remaining passes are skipped and the
                ' speaker simply gets fewer items.
                If Util.IsEmpty(minutesItems) Then Continue For
                Dim currentItem As MinutesItemRow = TestHelper.RandomElement(minutesItems)
                minutesItems.Remove(currentItem)
                Dim newSpeakerItem As Object = New ElteVia.PresentationModels.SpeakerSignupModels.SpeakerSignupItemOutlineView With _
                        {.SpeakerID = newSpeakerView.ID, _
                         .Details = New ElteVia.PresentationModels.SpeakerSignupModels.SpeakerSignupItemDetail With _
                                                   {.SpeakerApproves = True, _
                                                    .Comments = "My comments on " & currentItem.MinutesItemID.ToString, _
                                                    .MinutesItem = New MinuteTraqMisc.LookupModels.Lookup(currentItem.MinutesItemID) _
                                                   }
                        }
                ' The item's own ID is assigned by the handler before the item is attached to its
                ' speaker.
                handler.AssignNextNewOutlineItemID(newSpeakerItem)
                newSpeakerView.Items.Add(newSpeakerItem)
            Next

            handler.AddSpeaker(newSpeakerView)
            i += 1
        End While
    End Sub

End Class
