Imports M2Common.DB_1_0

''' <summary>
''' More of the program's shared services: the spell checkers of the open text boxes (a word added
''' to the user dictionary in one is checked again in all), the work item status pictures, the
''' meeting group choice, the agency settings save, saved views, and Word.
''' </summary>
Partial Public Class MinuteTraqApp

#Region "Spell checkers"
    Private ReadOnly moSpellCheckers As New List(Of Keyoti.RapidSpell.RapidSpellAsYouType)

    Public Sub RegisterSpellChecker(ByVal oChecker As Keyoti.RapidSpell.RapidSpellAsYouType)
        If oChecker IsNot Nothing AndAlso Not moSpellCheckers.Contains(oChecker) Then moSpellCheckers.Add(oChecker)
    End Sub

    Public Sub UnregisterSpellChecker(ByVal oChecker As Keyoti.RapidSpell.RapidSpellAsYouType)
        moSpellCheckers.Remove(oChecker)
    End Sub

    ''' <summary>
    ''' Checks the text of every registered checker again (after a word was added to the user
    ''' dictionary they share).
    ''' </summary>
    Public Sub UpdateSpellCheckers()
        For Each oChecker As Keyoti.RapidSpell.RapidSpellAsYouType In moSpellCheckers.ToArray()
            Try
                oChecker.ForceCheckAll()
            Catch ex As Exception
                M2Common.ExUtil.ExLog(ex)
            End Try
        Next
    End Sub
#End Region

#Region "Work item status"
    ''' <summary>
    ''' The picture of a work item's status: pending waits, completed and signed are checked,
    ''' rejected is forbidden, skipped steps are passed by; other statuses have none.
    ''' </summary>
    Public Function GetImage_WorkItemStatus(ByVal Status As M2Common.ResolutionApprovalStatus) As Image
        Select Case Status
            Case M2Common.ResolutionApprovalStatus.Pending
                Return My.Resources.clock_refresh
            Case M2Common.ResolutionApprovalStatus.Completed, M2Common.ResolutionApprovalStatus.Final, M2Common.ResolutionApprovalStatus.Signed
                Return My.Resources.Resources.check
            Case M2Common.ResolutionApprovalStatus.Rejected
                Return My.Resources.Resources.forbidden
            Case M2Common.ResolutionApprovalStatus.Skipped, M2Common.ResolutionApprovalStatus.SignatureSkipped
                Return My.Resources.arrow_right_blue_flat
            Case Else
                Return Nothing
        End Select
    End Function

    Public Function GetImage_WorkItemStatus(ByVal oApproval As ResolutionApprovalRow) As Image
        If oApproval Is Nothing OrElse oApproval.IsResolutionApprovalStatusIDNull Then Return Nothing
        Return GetImage_WorkItemStatus(CType(oApproval.ResolutionApprovalStatusID, M2Common.ResolutionApprovalStatus))
    End Function
#End Region

#Region "Meeting groups and settings"
    ''' <summary>
    ''' True when the agency has more than one meeting group, so that choosing one means something.
    ''' </summary>
    Public ReadOnly Property ShowMeetingGroupOptions() As Boolean
        Get
            If Main.Data Is Nothing OrElse Not Main.Data.Connected Then Return False
            Return Main.Data.Cache.Department.Select("MeetingGroup = True").Length > 1
        End Get
    End Property

    ''' <summary>
    ''' Sends the changed agency settings to the server.
    ''' </summary>
    Public Sub SaveAgencySettings()
        Main.Data.AgencySettingUpdate()
    End Sub
#End Region

#Region "Saved views"
    ''' <summary>
    ''' Opens the search list and runs the saved view in it.
    ''' </summary>
    Public Sub RunSavedView(ByVal SavedViewID As Integer)
        OpenResolutionList(SavedViewID)
    End Sub
#End Region

#Region "Word"
    ''' <summary>
    ''' The Word application the program works with, started on first use.
    ''' </summary>
    Public ReadOnly Property WordApp() As Microsoft.Office.Interop.Word.ApplicationClass
        Get
            If moWordApp Is Nothing Then moWordApp = CType(CreateObject("Word.Application"), Microsoft.Office.Interop.Word.ApplicationClass)
            Return moWordApp
        End Get
    End Property
#End Region

End Class
