''' <summary>
''' The e-Boardroom's presentation screen for the room (meeting info, agenda, vote summary,
''' speaker queue: EBPresenterPage), held by the clerk's minutes window.
''' </summary>
Public Class frmEBPresenter

    Private msOutline As String = String.Empty
    Private moData As M2Common.DB
    Private miPage As EBPresenterPage = EBPresenterPage.Agenda

    ''' <summary>
    ''' Takes the minutes' outline (the node texts, children indented under their parents) and
    ''' data after a load, and redraws the page on show.
    ''' </summary>
    Public Sub CopyTree(ByVal tree As Infragistics.Win.UltraWinTree.UltraTree, ByVal ds As M2Common.DB)
        Dim sb As New System.Text.StringBuilder
        For Each oNode As Infragistics.Win.UltraWinTree.UltraTreeNode In tree.Nodes
            AppendNode(sb, oNode, 0)
        Next
        msOutline = sb.ToString
        moData = ds
        ShowPage(miPage)
    End Sub

    Private Sub AppendNode(ByVal sb As System.Text.StringBuilder, ByVal oNode As Infragistics.Win.UltraWinTree.UltraTreeNode, ByVal iLevel As Integer)
        sb.Append(New String(" "c, iLevel * 4)).AppendLine(oNode.Text)
        For Each oChild As Infragistics.Win.UltraWinTree.UltraTreeNode In oNode.Nodes
            AppendNode(sb, oChild, iLevel + 1)
        Next
    End Sub

    ''' <summary>
    ''' Keys pressed in the clerk's minutes window: Alt+1 to Alt+4 show the pages of those numbers
    ''' and are handled; other keys are not.
    ''' </summary>
    Public Function HandleKeyFromOtherForm(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If (keyData And Keys.Alt) <> Keys.Alt Then Return False
        Dim iPage As Integer = CInt(keyData And Not Keys.Alt) - CInt(Keys.D0)
        If Not [Enum].IsDefined(GetType(EBPresenterPage), iPage) Then Return False
        ShowPage(CType(iPage, EBPresenterPage))
        Return True
    End Function

    Public Sub ShowPage(ByVal Page As EBPresenterPage)
        miPage = Page
        Dim sb As New System.Text.StringBuilder
        Select Case Page
            Case EBPresenterPage.MeetingInfo
                lblTitle.Text = "Meeting"
                If moData IsNot Nothing Then
                    For Each oMeeting As M2Common.DB_1_0.MeetingRow In moData.Meeting
                        If oMeeting.RowState = DataRowState.Deleted Then Continue For
                        If oMeeting.MeetingTypeRow IsNot Nothing Then sb.AppendLine(oMeeting.MeetingTypeRow.MeetingTypeName)
                        If Not oMeeting.IsMeetingDateNull Then sb.AppendLine(oMeeting.MeetingDate.ToString("f"))
                    Next
                End If
            Case EBPresenterPage.Agenda
                lblTitle.Text = "Agenda"
                sb.Append(msOutline)
            Case EBPresenterPage.VoteSummary
                lblTitle.Text = "Vote Summary"
                If moData IsNot Nothing Then
                    For Each oItem As M2Common.DB_1_0.MinutesItemRow In moData.MinutesItem
                        If oItem.RowState = DataRowState.Deleted OrElse oItem.IsVoteResultIDNull OrElse oItem.VoteResultRow Is Nothing Then Continue For
                        sb.AppendLine(If(oItem.IsTitleNull, String.Empty, oItem.Title) & ": " & oItem.VoteResultRow.VoteResultName)
                    Next
                End If
            Case EBPresenterPage.SpeakerQueue
                lblTitle.Text = "Speakers"
                If moData IsNot Nothing Then
                    For Each oSpeaker As M2Common.DB_1_0.SpeakerSignupRow In moData.SpeakerSignup.Select(String.Empty, "Created")
                        If Not oSpeaker.IsNameNull Then sb.AppendLine(oSpeaker.Name)
                    Next
                End If
        End Select
        lblBody.Text = sb.ToString
        lblBody.TextAlign = If(Page = EBPresenterPage.Agenda, ContentAlignment.TopLeft, ContentAlignment.TopCenter)
    End Sub

End Class
