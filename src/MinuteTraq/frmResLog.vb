Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Asks why a legislative file (frmResolution, when its changes are tracked) or one of its
''' attachments (frmAttachment, frmResolution's attachment grid) is being changed. OK adds a ResLog
''' row with the reason and comment to the record's data set, which saves it with the record;
''' Cancel adds nothing and the caller abandons the save.
''' </summary>
Public Class frmResLog

    Private moResolution As ResolutionRow
    Private moAttachment As AttachmentRow
    Private mfForceRevision As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Logs a change of a legislative file. ForceRevision saves it as a new revision whatever the
    ''' reason; CommentRequired asks for a comment as well as the reason.
    ''' </summary>
    Public Sub New(ByVal Resolution As ResolutionRow, ByVal ForceRevision As Boolean, ByVal CommentRequired As Boolean)
        Me.New()
        moResolution = Resolution
        mfForceRevision = ForceRevision
        txtComment.RequiredField = CommentRequired
        LoadLists()
    End Sub

    ''' <summary>
    ''' Logs a change of an attachment of a legislative file.
    ''' </summary>
    Public Sub New(ByVal Attachment As AttachmentRow)
        Me.New()
        moAttachment = Attachment
        Me.Text = "Attachment Change Log"
        chkIncrementRevision.Visible = False
        LoadLists()
    End Sub

    Private Sub LoadLists()
        InfragisticsUtil.TableToValueList(cboResolutionSaveReasonID, Main.Data.Cache.ResolutionSaveReason, "ResolutionSaveReasonName", "Inactive = False")
        chkIncrementRevision.Checked = mfForceRevision
        chkIncrementRevision.Enabled = Not mfForceRevision
    End Sub

    Private ReadOnly Property SaveReason() As ResolutionSaveReasonRow
        Get
            If cboResolutionSaveReasonID.SelectedValue Is Nothing Then Return Nothing
            Return Main.Data.Cache.ResolutionSaveReason.FindByResolutionSaveReasonID(CInt(cboResolutionSaveReasonID.SelectedValue))
        End Get
    End Property

    Private Sub cboResolutionSaveReasonID_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboResolutionSaveReasonID.ValueChanged
        Dim oReason As ResolutionSaveReasonRow = SaveReason
        If oReason Is Nothing Then Return
        ' The reason's default text is offered while no comment of the user's own is there.
        If txtComment.IsEmpty AndAlso Not oReason.IsDefaultTextNull Then txtComment.Text = oReason.DefaultText
        If Not mfForceRevision Then chkIncrementRevision.Checked = Not oReason.IsIncrementRevisionNull AndAlso oReason.IncrementRevision
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If SaveReason Is Nothing AndAlso txtComment.IsEmpty Then
            MsgBox("Select a reason or enter a comment for this change.", MsgBoxStyle.Exclamation, Me.Text)
            Return
        End If
        If Not ValidateAll(True) Then
            Return
        End If

        Dim ds As M2Common.DB_1_0 = CType(If(moResolution IsNot Nothing, moResolution.Table.DataSet, moAttachment.Table.DataSet), M2Common.DB_1_0)
        Dim oLog As ResLogRow = ds.ResLog.NewResLogRow
        If moResolution IsNot Nothing Then
            oLog.ResolutionID = moResolution.ResolutionID
        Else
            oLog.ResolutionID = moAttachment.ResolutionID
            oLog.AttachmentID = moAttachment.AttachmentID
        End If
        oLog.Created = Now
        oLog.UserID = M2Common.Main.Master.CurrentUser.UserID
        If SaveReason IsNot Nothing Then oLog.ResolutionSaveReasonID = SaveReason.ResolutionSaveReasonID
        oLog.Comment = txtComment.Text.Trim
        ds.ResLog.AddResLogRow(oLog)

        If moResolution IsNot Nothing AndAlso chkIncrementRevision.Checked Then
            moResolution.RevisionNum = CShort(If(moResolution.IsRevisionNumNull, 0, moResolution.RevisionNum) + 1)
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
