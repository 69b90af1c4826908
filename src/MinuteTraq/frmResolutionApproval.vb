Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls

''' <summary>
''' Records the current user's decision on one approval step of a legislative file (the dashboard's
''' Approve). Shown as a dialog it asks for a comment; ApproveSilently records the decision with a
''' given comment without showing. The decision goes to the server through
''' MinuteTraqData.ResolutionApprovalUpdate and the result is merged into the caller's data set.
''' </summary>
Public Class frmResolutionApproval

    Private miResolutionID As Long
    Private moApproval As ResolutionApprovalRow
    Private miStatus As M2Common.ResolutionApprovalStatus
    Private dsMain As M2Common.DB
    Private mfResetApprovals As Boolean
    Private moToApproval As ResolutionApprovalRow

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <param name="ResolutionID">The legislative file.</param>
    ''' <param name="Approval">The approval step the decision is for.</param>
    ''' <param name="Status">The decision (approved, rejected...).</param>
    ''' <param name="ds">The caller's data set, which receives the updated rows.</param>
    ''' <param name="ResetApprovals">True starts the file's approvals over.</param>
    ''' <param name="ToApproval">For a rejection, the step the file goes back to (Nothing for none).</param>
    Public Sub New(ByVal ResolutionID As Long, ByVal Approval As ResolutionApprovalRow, ByVal Status As M2Common.ResolutionApprovalStatus, ByVal ds As M2Common.DB, ByVal ResetApprovals As Boolean, ByVal ToApproval As ResolutionApprovalRow)
        Me.New()
        miResolutionID = ResolutionID
        moApproval = Approval
        miStatus = Status
        dsMain = ds
        mfResetApprovals = ResetApprovals
        moToApproval = ToApproval

        Dim sStatus As String = [Enum].GetName(GetType(M2Common.ResolutionApprovalStatus), Status)
        Me.Text = If(sStatus, "Approval")
        Dim oResolution As ResolutionRow = ds.Resolution.FindByResolutionID(ResolutionID)
        lblResolution.Text = If(oResolution Is Nothing, "", ds.Util.GetResolutionTypeAndNum(oResolution, False) & If(oResolution.IsTitleNull, "", ": " & oResolution.Title))
        lblStep.Text = "Step " & Approval.StageNum & If(Approval.IsDescriptionNull, "", ": " & Approval.Description)
    End Sub

    ''' <summary>
    ''' Records the decision with the comment. False when the server refused it.
    ''' </summary>
    Public Function ApproveSilently(ByVal Comment As String) As Boolean
        Try
            Update(Comment)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub Update(ByVal Comment As String)
        Dim iToApprovalID As Long = If(moToApproval Is Nothing, 0, moToApproval.ResolutionApprovalID)
        Dim dOriginalUpdated As Date = If(moApproval.IsUpdatedNull, Nothing, moApproval.Updated)
        Dim dsResult As M2Common.DB = Main.Data.ResolutionApprovalUpdate(moApproval.ResolutionApprovalID, CInt(miStatus), If(Comment, String.Empty), dOriginalUpdated, iToApprovalID, mfResetApprovals)
        If dsMain IsNot Nothing AndAlso dsResult IsNot Nothing Then dsMain.Merge(dsResult)
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            Update(txtComment.Text.Trim)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Updating Approval")
        End Try
    End Sub

End Class
