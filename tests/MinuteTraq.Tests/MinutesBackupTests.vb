Imports NUnit.Framework

''' <summary>
''' The Minutes Maker's auto-backup (the autosave timer's copy of the minutes in the backup folder),
''' which the Minutes Maker offers to load when it opens the meeting again after it went without
''' closing; against the stand-in server (MINUTETRAQ_SERVER, else 127.0.0.1:8002). Needs a display (Xvfb).
''' </summary>
<TestFixture>
Public Class MinutesBackupTests

    <OneTimeSetUp>
    Public Sub ConnectToTheServer()
        ClientSession.Connect()
        ' A Minutes Maker that an earlier test disposed (rather than closed) is gone.
        If Main.App.Minutes IsNot Nothing AndAlso Main.App.Minutes.IsDisposed Then Main.App.Minutes = Nothing
    End Sub

    ''' <summary>Adds a meeting on a day of its own, on the server.</summary>
    Private Shared Function AddMeeting() As Integer
        Dim dtWhen = New Date(2400, 1, 1).AddDays(New Random(Guid.NewGuid.GetHashCode).Next(1, 300000)).AddHours(18)
        Dim ds As New M2Common.DB
        Dim oMeeting = ds.Meeting.NewMeetingRow
        Dim oType = Main.Data.Cache.MeetingType.Cast(Of M2Common.DB_1_0.MeetingTypeRow).First(Function(t) Not t.Inactive)
        oMeeting.MeetingDate = dtWhen
        oMeeting.DepartmentID = oType.MeetingGroupID
        oMeeting.MeetingTypeID = oType.MeetingTypeID
        oMeeting.MeetingStatusID = MeetingStatus.Scheduled
        ds.Meeting.AddMeetingRow(oMeeting)
        Return Main.Data.MeetingUpdate(ds).Meeting.Cast(Of M2Common.DB_1_0.MeetingRow).Single(Function(m) m.MeetingDate = dtWhen).MeetingID
    End Function

    ''' <summary>Answers every message box with Yes (or OK) until the timer goes, keeping their titles.</summary>
    Private Shared Function AnswerMessageBoxes(ByVal Titles As List(Of String)) As Timer
        Dim oTimer As New Timer With {.Interval = 100}
        AddHandler oTimer.Tick, Sub()
                                    Dim oBox = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.GetType.Name = "MessageBoxForm")
                                    If oBox Is Nothing Then Exit Sub
                                    Titles.Add(oBox.Text)
                                    Dim oButtons = oBox.Controls.OfType(Of Button)()
                                    If oButtons.Any(Function(b) b.Text.Replace("&", "") = "Yes") Then oButtons.First(Function(b) b.Text.Replace("&", "") = "Yes").PerformClick() Else oButtons.First().PerformClick()
                                End Sub
        oTimer.Start()
        Return oTimer
    End Function

    <Test>
    Public Sub MinutesMakerLoadsTheAutoBackupOfMinutesThatWentWithoutClosing()
        Dim iMeeting = AddMeeting()
        ' No auto-backup of an earlier run's meeting with this ID (the Minutes Maker would offer to load it).
        IO.File.Delete(Main.Data.BackupPath & "Minutes Backup " & iMeeting & ".xml")
        Main.App.OpenMinutes(0, iMeeting)
        Dim oMinutes As frmMinutes = Main.App.Minutes
        ClientSession.DoEvents()

        ' A guest on the roll call that only the autosave keeps; then the window goes without closing.
        Dim sGuest = "Guest " & Guid.NewGuid.ToString
        Dim oGuest = oMinutes.dsMain.Attendance.NewAttendanceRow
        oGuest.MeetingID = iMeeting
        oGuest.FullName = sGuest
        oGuest.Sort = 99
        oMinutes.dsMain.Attendance.AddAttendanceRow(oGuest)
        GetType(frmMinutes).GetMethod("timAutoSave_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oMinutes, New Object() {Nothing, EventArgs.Empty})
        oMinutes.Dispose()
        Main.App.Minutes = Nothing
        ClientSession.DoEvents()

        Dim lTitles As New List(Of String)
        Dim oTimer = AnswerMessageBoxes(lTitles)
        Try
            Main.App.OpenMinutes(0, iMeeting)
            oMinutes = Main.App.Minutes
            ClientSession.DoEvents()
        Finally
            oTimer.Dispose()
        End Try
        Try
            CollectionAssert.AreEqual({"Auto-Backup Found"}, lTitles, "The Minutes Maker offers the backup, and loads it without an error.")
            Assert.AreEqual(1, oMinutes.dsMain.Attendance.Select("FullName = " & M2Common.Util.SQLStr(sGuest)).Length, "The guest is back from the backup.")
        Finally
            oMinutes.DeleteAutoBackup()
            oMinutes.Dispose()
            Main.App.Minutes = Nothing
        End Try
    End Sub

End Class
