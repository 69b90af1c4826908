Imports M2Common
Imports MinuteTraq.GarnoDor.Controls

''' <summary>
''' Asks how an agenda or minutes is generated (frmAgenda and frmMinutes, FillGenerationParameters).
''' Generate (OK) hands GenerateParameters to the caller, Show Large Items (Abort) lists the large
''' attachments instead, Cancel does nothing. Without showing it, the caller reads the defaults
''' the constructor sets from the record.
''' </summary>
Public Class frmGenerateParameters

    Private mfQuickPreviewMode As Boolean
    ' Whether Board and Staff versions are offered (the check boxes' Visible reads False once the
    ' dialog is closed, when the caller reads GenerateParameters).
    Private mfOfferBoardAndStaff As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        cboWebUploadVersions.Items.Add(CLng(WebUploadVersions.Both), "Full and Public")
        cboWebUploadVersions.Items.Add(CLng(WebUploadVersions.Full), "Full")
        cboWebUploadVersions.Items.Add(CLng(WebUploadVersions.Public), "Public")
        cboPDFBookmarkExpand.Items.Add(0L, "None")
        cboPDFBookmarkExpand.Items.Add(CLng(MinuteTraqMisc.Enums.PDFBookmarkExpand.Outline), "Outline")
        cboPDFBookmarkExpand.Items.Add(CLng(MinuteTraqMisc.Enums.PDFBookmarkExpand.Appendix), "Outline and Appendix")
    End Sub

    ''' <param name="DocumentName">"Agenda" or "Minutes", for the captions.</param>
    ''' <param name="OfferBoardAndStaff">True where Board and Staff versions can be built (agendas).</param>
    ''' <param name="PrintToWordPossible">True when the record's document is a Word document, from which the PDF can be made again
    ''' without building it; else the Word document is built from the items (a stored PDF is no source).</param>
    ''' <param name="Finalized">True when the record is finalized.</param>
    ''' <param name="WebUploadDate">The record's publish date (the default date when not published).</param>
    ''' <param name="WebUploadVersions">The record's published versions.</param>
    ''' <param name="NewItemsAdded">True when items were added since the last build.</param>
    ''' <param name="LargeTotalSize">Total bytes of the large attachments.</param>
    ''' <param name="LargeTotalCount">Number of large attachments.</param>
    ''' <param name="EstPacketSize">Estimated bytes of the whole document.</param>
    ''' <param name="QuickPreviewMode">True for a quick preview build.</param>
    Public Sub New(ByVal DocumentName As String, ByVal OfferBoardAndStaff As Boolean, ByVal PrintToWordPossible As Boolean,
                   ByVal Finalized As Boolean, ByVal WebUploadDate As Date, ByVal WebUploadVersions As Byte,
                   ByVal NewItemsAdded As Boolean, ByVal LargeTotalSize As Long, ByVal LargeTotalCount As Integer,
                   ByVal EstPacketSize As Long, ByVal QuickPreviewMode As Boolean)
        Me.New()
        mfQuickPreviewMode = QuickPreviewMode

        Me.Text = "Generate " & DocumentName
        lblTitle.Text = "Generate the " & DocumentName
        chkFinalizeDocument.Text = "Finalize the " & DocumentName

        chkBuildWord.Enabled = PrintToWordPossible
        chkBuildWord.Checked = True
        chkBuildPDF.Checked = True
        mfOfferBoardAndStaff = OfferBoardAndStaff
        chkBuildBoard.Visible = OfferBoardAndStaff
        chkBuildStaff.Visible = OfferBoardAndStaff
        ' Items added since the last build are only placed by a full rebuild.
        chkFullRebuild.Checked = NewItemsAdded
        chkFinalizeDocument.Checked = Finalized

        Dim fPublished As Boolean = WebUploadDate <> Nothing
        chkWebUpload.Checked = fPublished
        txtWebUploadDate.ValueDateTime = If(fPublished, WebUploadDate, Today)
        cboWebUploadVersions.SelectedValue = If(WebUploadVersions = 0, CLng(M2Common.WebUploadVersions.Both), CLng(WebUploadVersions))
        cboPDFBookmarkExpand.SelectedValue = CLng(MinuteTraqMisc.Enums.PDFBookmarkExpand.Outline)

        If LargeTotalCount > 0 Then
            lblLargeItems.Text = LargeTotalCount & " large attachment(s) total " & M2Common.Util.FileSizeString(LargeTotalSize) & _
                " of an estimated " & M2Common.Util.FileSizeString(EstPacketSize) & "." & vbNewLine & _
                "Press Show Large Items to review them before generating."
        End If
        lblLargeItems.Visible = LargeTotalCount > 0
        cmdShowLargeItems.Visible = LargeTotalCount > 0
        RefreshControls()
    End Sub

    Private Sub RefreshControls()
        chkLegiFilesInAppendix.Enabled = chkBuildAppendix.Checked
        chkLegiFilesInAppendixPublic.Enabled = chkBuildAppendixPublic.Checked
        txtWebUploadDate.Enabled = chkWebUpload.Checked
        cboWebUploadVersions.Enabled = chkWebUpload.Checked
    End Sub

    Private Sub Option_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBuildAppendix.CheckedChanged, chkBuildAppendixPublic.CheckedChanged, chkWebUpload.CheckedChanged
        RefreshControls()
    End Sub

    ' Generate closes the dialog only once its choices hold (the button has no DialogResult of its
    ' own: a message box shown while the dialog is already closing ends at once under Mono).
    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If Not chkBuildWord.Checked AndAlso Not chkBuildPDF.Checked Then
            MsgBox("Choose the Word document, the PDF document, or both.", MsgBoxStyle.Exclamation, Me.Text)
        ElseIf chkWebUpload.Checked AndAlso txtWebUploadDate.ValueDateTimeNullable Is Nothing Then
            MsgBox("Enter the date to publish on.", MsgBoxStyle.Exclamation, Me.Text)
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' The choices of the dialog as the generator takes them.
    ''' </summary>
    Public ReadOnly Property GenerateParameters() As TalraLix.GenerateParams
        Get
            Dim oParams As New TalraLix.GenerateParams
            oParams.QuickPreviewMode = mfQuickPreviewMode
            oParams.BuildSteps = 0
            If chkBuildWord.Checked Then oParams.BuildSteps = oParams.BuildSteps Or TalraLix.GenerateBuildSteps.Word
            If chkBuildPDF.Checked Then oParams.BuildSteps = oParams.BuildSteps Or TalraLix.GenerateBuildSteps.PDFBuild
            oParams.BuildBoard = mfOfferBoardAndStaff AndAlso chkBuildBoard.Checked
            oParams.BuildStaff = mfOfferBoardAndStaff AndAlso chkBuildStaff.Checked
            oParams.BuildAppendix = chkBuildAppendix.Checked
            oParams.LegiFilesInAppendix = chkBuildAppendix.Checked AndAlso chkLegiFilesInAppendix.Checked
            oParams.BuildAppendixPublic = chkBuildAppendixPublic.Checked
            oParams.LegiFilesInAppendixPublic = chkBuildAppendixPublic.Checked AndAlso chkLegiFilesInAppendixPublic.Checked
            oParams.FullRebuild = chkFullRebuild.Checked
            oParams.SaveOutlineBeforeGenerate = chkSaveOutlineBeforeGenerate.Checked
            oParams.PDFBookmarkExpand = CType(cboPDFBookmarkExpand.SelectedValueLong, MinuteTraqMisc.Enums.PDFBookmarkExpand)
            oParams.FinalizeDocument = chkFinalizeDocument.Checked
            oParams.WebUpload = chkWebUpload.Checked
            oParams.WebUploadDate = txtWebUploadDate.GetDateTime(Today)
            oParams.WebUploadVersions = CType(CByte(cboWebUploadVersions.SelectedValueLong), WebUploadVersions)
            Return oParams
        End Get
    End Property

End Class
