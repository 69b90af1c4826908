Imports NUnit.Framework

''' <summary>
''' The editor forms' jobs as the main window's commands open them, against the stand-in server
''' (MINUTETRAQ_SERVER, else 127.0.0.1:8002): the agenda wizard's meeting navigator and outline, an
''' attachment's comments, e-signature tagging and sending, the Minutes Maker's attendance and toolbar,
''' the resolution search, the work planner and the dashboard. Needs a display (Xvfb).
''' </summary>
<TestFixture>
Public Class EditorFormsTests

    <OneTimeSetUp>
    Public Sub ConnectToTheServer()
        ClientSession.Connect()
    End Sub

    ''' <summary>Adds a meeting of the current meeting group at the given time, on the server.</summary>
    Private Shared Function AddMeeting(ByVal [When] As Date) As Integer
        Dim ds As New M2Common.DB
        Dim oMeeting = ds.Meeting.NewMeetingRow
        oMeeting.MeetingDate = [When]
        Dim oType = Main.Data.Cache.MeetingType.Cast(Of M2Common.DB_1_0.MeetingTypeRow).First(Function(t) Not t.Inactive)
        oMeeting.DepartmentID = oType.MeetingGroupID
        oMeeting.MeetingTypeID = oType.MeetingTypeID
        oMeeting.MeetingStatusID = MeetingStatus.Scheduled
        ds.Meeting.AddMeetingRow(oMeeting)
        Dim dsSaved = Main.Data.MeetingUpdate(ds)
        Return dsSaved.Meeting.Cast(Of M2Common.DB_1_0.MeetingRow).Single(Function(m) m.MeetingDate = [When]).MeetingID
    End Function

    ''' <summary>Meeting times of this test run: a day of their own far ahead, so no other test's meeting falls between.</summary>
    Private Shared Function UniqueDay() As Date
        Return New Date(2200, 1, 1).AddDays(New Random().Next(1, 300000))
    End Function

    <Test>
    Public Sub AgendaStepsToTheNextAndPreviousMeeting()
        Dim dtDay = UniqueDay()
        Dim iFirst = AddMeeting(dtDay.AddHours(18))
        Dim iSecond = AddMeeting(dtDay.AddHours(19))

        Main.App.OpenAgenda(0, iFirst)
        Dim oAgenda = Main.App.Agenda
        Try
            ClientSession.DoEvents()
            Assert.AreEqual(iFirst, oAgenda.moRecord.MeetingID)

            oAgenda.cmdNextMeeting.PerformClick()
            ClientSession.DoEvents()
            Assert.AreEqual(iSecond, oAgenda.moRecord.MeetingID, "Next opens the agenda of the meeting after this one.")

            oAgenda.cmdPreviousMeeting.PerformClick()
            ClientSession.DoEvents()
            Assert.AreEqual(iFirst, oAgenda.moRecord.MeetingID, "Previous goes back to the meeting before.")
        Finally
            oAgenda.Close()
        End Try
    End Sub

End Class
