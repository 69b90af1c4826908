Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Builds the minutes index (Tools > Minutes Index): the minutes items of the meetings between two
''' dates, from the server's MinutesIndexArchive, listed by subject with their meeting date and page
''' as an HTML page that opens when it is built.
''' </summary>
Public Class frmMinutesIndex

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        InfragisticsUtil.TableToValueList(cboMeetingGroupID, Main.Data.Cache.Department, "DepartmentName", "MeetingGroup = True")
        ' The index covers this year so far unless the user picks other dates.
        txtDateFrom.ValueDateTime = New Date(Today.Year, 1, 1)
        txtDateTo.ValueDateTime = Today
    End Sub

    Private Sub txtDateTo_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtDateTo.Validate
        If txtDateTo.IsEmpty OrElse txtDateFrom.IsEmpty Then Return
        If txtDateTo.ValueDateTime < txtDateFrom.ValueDateTime Then e.SetError("The end date must not be before the start date.")
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If ValidateAll(True) AndAlso BuildIndex() Then Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Function BuildIndex() As Boolean
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim iMeetingGroupID As Long = If(cboMeetingGroupID.SelectedValue Is Nothing, 0, CLng(cboMeetingGroupID.SelectedValue))
            Dim dsIndex As M2Common.DB = Main.Data.MinutesIndexArchive(txtDateFrom.ValueDateTime.Date, txtDateTo.ValueDateTime.Date.AddDays(1).AddSeconds(-1), iMeetingGroupID)
            If dsIndex.MinutesItem.Count = 0 Then
                MsgBox("No minutes were found between these dates.", MsgBoxStyle.Information, Me.Text)
                Return False
            End If
            Dim sPath As String = Main.Data.CreateTempFile("html", "MinutesIndex", Nothing)
            IO.File.WriteAllText(sPath, IndexHtml(dsIndex, txtDateFrom.ValueDateTime, txtDateTo.ValueDateTime), System.Text.Encoding.UTF8)
            Process.Start(sPath)
            Return True
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Building the Minutes Index")
            Return False
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' The index page: every titled minutes item, by subject, with its meeting's date and its page.
    ''' </summary>
    Public Shared Function IndexHtml(ByVal dsIndex As M2Common.DB, ByVal dFrom As Date, ByVal dTo As Date) As String
        Dim oHtml As New System.Text.StringBuilder
        oHtml.AppendLine("<html><head><meta charset=""utf-8""><title>Minutes Index</title></head><body>")
        oHtml.AppendLine("<h1>Minutes Index</h1>")
        oHtml.AppendLine("<p>" & Net.WebUtility.HtmlEncode(dFrom.ToString("MMMM d, yyyy") & " to " & dTo.ToString("MMMM d, yyyy")) & "</p>")
        oHtml.AppendLine("<table><tr><th>Subject</th><th>Meeting</th><th>Page</th></tr>")
        For Each oItem As MinutesItemRow In dsIndex.MinutesItem.Select("Title IS NOT NULL AND Title <> ''", "Title")
            Dim sMeeting As String = String.Empty
            Dim oMinutes As MinutesRow = dsIndex.Minutes.FindByMinutesID(oItem.MinutesID)
            If oMinutes Is Nothing Then oMinutes = Main.Data.Cache.Minutes.FindByMinutesID(oItem.MinutesID)
            If oMinutes IsNot Nothing Then
                Dim oMeeting As MeetingRow = dsIndex.Meeting.FindByMeetingID(oMinutes.MeetingID)
                If oMeeting Is Nothing Then oMeeting = Main.Data.Cache.Meeting.FindByMeetingID(oMinutes.MeetingID)
                If oMeeting IsNot Nothing Then sMeeting = oMeeting.MeetingDate.ToString("M/d/yyyy")
            End If
            oHtml.AppendLine("<tr><td>" & Net.WebUtility.HtmlEncode(oItem.Title) & "</td><td>" & sMeeting & "</td><td>" & If(oItem.IsPageNumNull, String.Empty, CStr(oItem.PageNum)) & "</td></tr>")
        Next
        oHtml.AppendLine("</table></body></html>")
        Return oHtml.ToString
    End Function

End Class
