Option Compare Text

Imports System.Drawing.Imaging
Imports ElteVia.Models.PresentationModels.AttachmentModels
Imports ElteVia.Models.PresentationModels.ESignatureModels
Imports ElteVia.Models.PresentationModels.WorkflowModels
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces
Imports MinuteTraq.Args
Imports MinuteTraqMisc.Enums

''' <summary>
''' Sends an attachment for e-signing: the first page takes the recipients (in signing order),
''' the message and the expiry settings; the second shows the document, where the Sign, Initial,
''' Full Name, Title, Company and Date Signed pictures are dragged onto its pages for the chosen
''' recipient (a right click takes a placed tag off again). The folder goes to the signing
''' service at once (Submit Now), or as a draft that a routing step of the document sends when
''' the workflow reaches it (OK with "Submit for signing AFTER workflow step").
''' </summary>
Partial Public Class frmESignature

    Private ReadOnly mRecipientPanels As New List(Of ESignatureRecipientInputPanel)
    Private ReadOnly mTagBoxes As New Dictionary(Of ESigAnnotCache, PictureBox)
    ''' <summary>Tags brought along that could not be shown on the document; they are kept as they were.</summary>
    Private ReadOnly mKeptTags As New List(Of KeyValuePair(Of ESignatureRecipientInputPanel, Tag))
    Private msDocumentPath As String
    Private mfReadOnly As Boolean
    Private mfSwallowRightButtonUp As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        _CommittedAnnotCollection = New List(Of ESigAnnotCache)
        _WorkingAnnotCollection = New List(Of ESigAnnotCache)

        ' Each tag picture keeps its own image in Tag; the faded copy shows while no recipient is
        ' chosen to tag for.
        _InactiveImages = New Dictionary(Of Image, Image)
        For Each pb As PictureBox In TagPictures()
            If pb.Image Is Nothing Then Continue For
            pb.Tag = pb.Image
            _InactiveImages(pb.Image) = FadedImage(pb.Image)
        Next

        mDragHandler = New EsigTagDragHandler(Me)
        Panel5.AutoScroll = True
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Application.AddMessageFilter(Me)
    End Sub

    Protected Overrides Sub OnClosed(ByVal e As EventArgs)
        Application.RemoveMessageFilter(Me)
        mDragHandler.CancelDrag()
        MyBase.OnClosed(e)
    End Sub

#Region " Open "

    ''' <summary>
    ''' Loads the attachment's document and the folder kept with it, if any. A folder that has
    ''' already gone to the signing service can only be looked at.
    ''' </summary>
    Public Sub OpenRecord(ByVal args As frmEsignatureOpenArgs)
        mOpenArgs = args
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim sServiceUri As String = args.ESignatureServiceURI
            Dim sServiceVersion As String = args.ESignatureServiceVersion
            If sServiceUri Is Nothing OrElse sServiceVersion Is Nothing Then
                mGlobalSettingsService = New ElteVia.RemoteClient.GlobalSettingsPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)
                Dim oSettings As ElteVia.PresentationModels.ServiceSettings = mGlobalSettingsService.GetGlobalSettings()
                If sServiceUri Is Nothing Then sServiceUri = oSettings.AllSettings(My.Resources.eSignatureServiceUri)
                If sServiceVersion Is Nothing Then sServiceVersion = oSettings.AllSettings(My.Resources.eSignatureServiceVersion)
            End If
            mEncryptedAgencyToken = args.EncryptedESignatureAccessToken

            ' The attachment service holds the folder record and the routing step of the attachment.
            mESignaturePresentationService = New ElteVia.RemoteClient.AttachmentPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() True)
            mESignatureRemoteService =
                New ElteVia.Services.Remote.ESignatureServiceRemoteClient(
                    New ElteVia.Services.Remote.ESignatureServiceRemoteClient.ESignatureServiceRemoteParameters With {
                        .CurrentUserName = M2Common.Main.Master.CurrentUser.UserName,
                        .CurrentUserEmail = M2Common.DBExtensions.FieldValueSafe(Of String)(M2Common.Main.Master.CurrentUserAccount, "Email"),
                        .MTConnection = M2Common.Main.Master.ConnectionInfo,
                        .ESignatureServer = sServiceUri,
                        .ApiVersion = sServiceVersion,
                        .EncryptedAccessTokens = mEncryptedAgencyToken,
                        .LegacyAuthHeader = Main.Data.AuthorizationHeaderText})

            Dim dsAttachment As M2Common.DB = Main.Data.AttachmentGet(args.AttachmentID)
            Dim oAttachment As M2Common.DB_1_0.AttachmentRow = dsAttachment.Attachment.FindByAttachmentID(args.AttachmentID)
            If oAttachment Is Nothing Then Throw New Exception("The attachment could not be found.")

            Dim sTitle As String = If(args.Title, If(oAttachment.IsTitleNull, String.Empty, oAttachment.Title))
            msDocumentPath = If(args.Path, GetDocumentFile(oAttachment))

            mFolder = FolderEditModel.FromFolder(args.AttachmentID, sTitle, mESignaturePresentationService.GetESignatureFolder(args.AttachmentID))
            ' A folder kept before brings its options from the signing service; a new one takes the title and the defaults.
            Dim oOptions As Options = If(mFolder.FolderID Is Nothing, Nothing, mESignatureRemoteService.GetFolder(mFolder.FolderID)?.Options)
            If oOptions Is Nothing Then oOptions = New Options With {.EmailSubject = sTitle, .ExpireRequestAfterSubmissionDays = CExpirationDaysDefault, .SendWarningsPriorExpirationDays = CDaysBeforeExpirationReminderDefault}
            mFolder.Subject = oOptions.EmailSubject
            mFolder.Message = oOptions.AllSignersMessage
            mFolder.ExpireDays = oOptions.ExpireRequestAfterSubmissionDays
            mFolder.WarnDays = oOptions.SendWarningsPriorExpirationDays
            ' Only a folder that waits for its routing step is kept as a draft.
            chkSubmitforSigningAfterWorkflow.Checked = mFolder.FolderID IsNot Nothing AndAlso mFolder.Status = FolderStatus.Draft

            Me.Text = "eSignature - " & sTitle
            lblHeading.Text = sTitle

            LoadWorkflowSteps(If(args.Resolution IsNot Nothing, args.Resolution.ResolutionID, If(oAttachment.IsResolutionIDNull, 0L, oAttachment.ResolutionID)))
            LoadFields()

            mfReadOnly = args.OpenReadOnly OrElse mFolder.Status <> FolderStatus.Draft
            lblReadOnly.Visible = args.OpenReadOnly
            RefreshReadOnly()
        Catch ex As Exception
            M2Common.ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Opening eSignature")
            Me.Close()
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' A work copy of the attachment's file, from the file cache that AttachmentGet keeps (as
    ''' frmAttachment opens it).
    ''' </summary>
    Private Function GetDocumentFile(ByVal oAttachment As M2Common.DB_1_0.AttachmentRow) As String
        If oAttachment.IsFileFormatNull Then Return Nothing
        Return Main.Data.CreateWorkFileFromCached(Main.Data.GetCachedFilePath(M2Common.DataFileType.Attachment, oAttachment.AttachmentID, Nothing), oAttachment.FileFormat, "")
    End Function

    ''' <summary>
    ''' The routing steps of the document; signing after the workflow is offered only when there
    ''' are some. The signing step follows the last of them.
    ''' </summary>
    Private Sub LoadWorkflowSteps(ByVal ResolutionID As Long)
        cboOnSubmitStep.Items.Clear()
        If ResolutionID > 0 Then
            For Each oStep As M2Common.DB_1_0.ResolutionApprovalRow In Main.Data.Cache.ResolutionApproval.Select("ResolutionID=" & ResolutionID, "StageNum")
                cboOnSubmitStep.Items.Add(oStep.ResolutionApprovalID, oStep.StageNum & ". " & Main.Data.Cache.Util.GetResolutionApprovalName(oStep, "Not Available", True))
            Next
        End If
        Dim fHasSteps As Boolean = cboOnSubmitStep.Items.Count > 0
        If fHasSteps Then cboOnSubmitStep.SelectedIndex = cboOnSubmitStep.Items.Count - 1
        chkSubmitforSigningAfterWorkflow.Visible = fHasSteps
        chkSubmitforSigningAfterWorkflow.Enabled = fHasSteps
        cboOnSubmitStep.Visible = fHasSteps AndAlso chkSubmitforSigningAfterWorkflow.Checked
    End Sub

    Private Sub LoadFields()
        txtMessageSubject.Text = mFolder.Subject
        txtMessageBody.Text = mFolder.Message
        numExpireDays.Value = mFolder.ExpireDays
        numWarnedDays.Value = mFolder.WarnDays

        For Each oPanel As ESignatureRecipientInputPanel In mRecipientPanels.ToArray()
            RemoveRecipientPanel(oPanel)
        Next
        For Each oUser As ESignatureUser In mFolder.Recipients
            AddRecipientPanel(ESignatureRecipientInputPanel.FromUser(oUser))
        Next
        If mRecipientPanels.Count = 0 Then AddRecipientPanel(New ESignatureRecipientInputPanel)
    End Sub

    Private Sub RefreshReadOnly()
        pnlAddRecipient.Enabled = Not mfReadOnly
        pnlRecipients.Enabled = Not mfReadOnly
        pnlMessage.Enabled = Not mfReadOnly
        chkSetSigningOrder.Enabled = Not mfReadOnly
        btnTagDocument.Enabled = Not mfReadOnly
        btnOk_ToWorkFlow.Enabled = Not mfReadOnly
        lnkSubmitNow.Enabled = Not mfReadOnly
    End Sub

#End Region

#Region " Recipients "

    Private Sub pbAddRecipient_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbAddRecipient.Click
        AddRecipient()
    End Sub

    Private Sub UltraLabel1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UltraLabel1.Click
        AddRecipient()
    End Sub

    Private Sub UltraLabel2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UltraLabel2.Click
        AddRecipient()
    End Sub

    Private Sub pnlAddRecipient_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pnlAddRecipient.Click
        AddRecipient()
    End Sub

    Private Sub AddRecipient()
        If mfReadOnly Then Return
        Dim oPanel As ESignatureRecipientInputPanel = AddRecipientPanel(New ESignatureRecipientInputPanel)
        Panel5.ScrollControlIntoView(oPanel)
        oPanel.Focus()
        oPanel.SelectNextControl(oPanel, True, True, True, False)
    End Sub

    Private Function AddRecipientPanel(ByVal oPanel As ESignatureRecipientInputPanel) As ESignatureRecipientInputPanel
        AddHandler oPanel.RemoveRequested, AddressOf RecipientPanel_RemoveRequested
        AddHandler oPanel.DragStarted, AddressOf RecipientPanel_DragStarted
        AddHandler oPanel.Changed, AddressOf RecipientPanel_Changed
        mRecipientPanels.Add(oPanel)
        pnlRecipients.Controls.Add(oPanel)
        LayoutRecipients()
        Return oPanel
    End Function

    Private Sub RemoveRecipientPanel(ByVal oPanel As ESignatureRecipientInputPanel)
        RemoveHandler oPanel.RemoveRequested, AddressOf RecipientPanel_RemoveRequested
        RemoveHandler oPanel.DragStarted, AddressOf RecipientPanel_DragStarted
        RemoveHandler oPanel.Changed, AddressOf RecipientPanel_Changed
        mRecipientPanels.Remove(oPanel)
        pnlRecipients.Controls.Remove(oPanel)
        oPanel.Dispose()
        LayoutRecipients()
    End Sub

    Private Sub RecipientPanel_RemoveRequested(ByVal sender As ESignatureRecipientInputPanel)
        RemoveRecipientPanel(sender)
    End Sub

    Private Sub RecipientPanel_Changed(ByVal sender As ESignatureRecipientInputPanel)
        epRecipientsRequired.SetError(pnlRecipients, String.Empty)
    End Sub

    ''' <summary>
    ''' The grip of a row was taken; the animation timer moves the row with the cursor until the
    ''' button is released.
    ''' </summary>
    Private Sub RecipientPanel_DragStarted(ByVal sender As ESignatureRecipientInputPanel, ByVal e As MouseEventArgs)
        If mfReadOnly OrElse Not chkSetSigningOrder.Checked Then Return
        _DragItem = sender
        Dim pt As Point = pnlRecipients.PointToClient(Cursor.Position)
        mDragOffset = New Point(pt.X - sender.Left, pt.Y - sender.Top)
        sender.BringToFront()
    End Sub

    ''' <summary>
    ''' Rows stand one under the other in signing order. Without a signing order everybody gets
    ''' order 1 and signs at the same time.
    ''' </summary>
    Private Sub LayoutRecipients()
        For i As Integer = 0 To mRecipientPanels.Count - 1
            Dim oPanel As ESignatureRecipientInputPanel = mRecipientPanels(i)
            oPanel.SigningOrder = CShort(If(chkSetSigningOrder.Checked, i + 1, 1))
            oPanel.ShowSigningOrder = chkSetSigningOrder.Checked
            If oPanel IsNot _DragItem Then
                oPanel.SetBounds(0, i * ESignatureRecipientInputPanel.RowHeight, pnlRecipients.ClientSize.Width, ESignatureRecipientInputPanel.RowHeight)
            End If
        Next
        ' The recipient list grows with its rows and the message part moves down under it.
        If _DragItem Is Nothing Then
            pnlRecipients.Height = Math.Max(1, mRecipientPanels.Count) * ESignatureRecipientInputPanel.RowHeight
            pnlMessage.Top = pnlRecipients.Bottom + 6
        End If
    End Sub

    Private Sub EndRecipientDrag()
        Dim oPanel As ESignatureRecipientInputPanel = _DragItem
        _DragItem = Nothing
        Dim iIndex As Integer = CInt(Math.Round(oPanel.Top / ESignatureRecipientInputPanel.RowHeight))
        iIndex = Math.Max(0, Math.Min(mRecipientPanels.Count - 1, iIndex))
        mRecipientPanels.Remove(oPanel)
        mRecipientPanels.Insert(iIndex, oPanel)
        LayoutRecipients()
    End Sub

    Private Sub chkSetSigningOrder_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSetSigningOrder.CheckedChanged
        LayoutRecipients()
    End Sub

    Private Sub pnlRecipients_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles pnlRecipients.Resize
        For Each oPanel As ESignatureRecipientInputPanel In mRecipientPanels
            oPanel.Width = pnlRecipients.ClientSize.Width
        Next
    End Sub

    ''' <summary>
    ''' Empty rows are left out; the others need a name and an e-mail address, and somebody has to
    ''' sign.
    ''' </summary>
    Private Function ValidateRecipients() As Boolean
        Dim sError As String = Nothing
        Dim aFilled = mRecipientPanels.Where(Function(p) Not p.IsEmpty).ToArray()
        If aFilled.Any(Function(p) Not p.IsComplete) Then
            sError = "Every recipient needs a name and an e-mail address."
        ElseIf Not aFilled.Any(Function(p) p.Role = RecipientRole.Signer) Then
            sError = "At least one recipient has to sign the document."
        End If
        epRecipientsRequired.SetError(pnlRecipients, If(sError, String.Empty))
        Return sError Is Nothing
    End Function

    Private Function FilledRecipients() As ESignatureRecipientInputPanel()
        Return mRecipientPanels.Where(Function(p) Not p.IsEmpty).ToArray()
    End Function

#End Region

#Region " Send "

    Private Sub lnkSubmitNow_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkSubmitNow.LinkClicked
        If SendFolder(FolderStatus.Pending, False) Then Me.Close()
    End Sub

    ''' <summary>
    ''' With "Submit for signing AFTER workflow step" the folder waits as a draft for its routing
    ''' step; otherwise it is sent now.
    ''' </summary>
    Private Sub btnOk_ToWorkFlow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOk_ToWorkFlow.Click
        Dim fAfterWorkflow As Boolean = chkSubmitforSigningAfterWorkflow.Visible AndAlso chkSubmitforSigningAfterWorkflow.Checked
        If SendFolder(If(fAfterWorkflow, FolderStatus.Draft, FolderStatus.Pending), fAfterWorkflow) Then Me.Close()
    End Sub

    Private Sub bntCancelESignature_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bntCancelESignature.Click
        Me.Close()
    End Sub

    Private Sub chkSubmitforSigningAfterWorkflow_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSubmitforSigningAfterWorkflow.CheckedChanged
        cboOnSubmitStep.Visible = chkSubmitforSigningAfterWorkflow.Checked
        cboOnSubmitStep.Enabled = chkSubmitforSigningAfterWorkflow.Checked
    End Sub

    ''' <summary>
    ''' Creates the folder on the signing service (a draft one replaces the draft sent before),
    ''' keeps its record with the attachment, adds the signing step to the routing when it waits
    ''' for the workflow, and lists new recipients among the program's recipients.
    ''' </summary>
    Private Function SendFolder(ByVal Status As FolderStatus, ByVal InWorkflow As Boolean) As Boolean
        If Not ValidateRecipients() Then Return False
        If msDocumentPath Is Nothing OrElse Not IO.File.Exists(msDocumentPath) Then
            MsgBox("The attachment has no document to sign.", MsgBoxStyle.Exclamation, "eSignature")
            Return False
        End If

        Try
            Me.Cursor = Cursors.WaitCursor

            mFolder.Recipients = FilledRecipients().Select(Function(p) p.ToUser()).ToList()
            mFolder.Subject = txtMessageSubject.Text
            mFolder.Message = txtMessageBody.Text
            mFolder.ExpireDays = numExpireDays.ValueInt32
            mFolder.WarnDays = numWarnedDays.ValueInt32
            mFolder.Status = Status

            ' A draft already waiting for its routing step keeps that step.
            Dim fHadDraft As Boolean = Not String.IsNullOrEmpty(mFolder.FolderID)
            If fHadDraft Then
                mESignatureRemoteService.DeleteFolder(New ESignatureServiceFolder With {.Id = mFolder.FolderID})
            End If

            Dim oCreated As ESignatureServiceFolder = mESignatureRemoteService.CreateFolder(mFolder.ToServiceFolder(), msDocumentPath, mFolder.AttachmentID, New String() {})
            If oCreated Is Nothing Then
                MsgBox("The signing service did not take the document.", MsgBoxStyle.Exclamation, "eSignature")
                Return False
            End If
            mFolder.FolderID = oCreated.Id

            Dim oWorkItem As ESignatureWorkItemUpdateModel = Nothing
            If InWorkflow Then
                ' The signing service reports back to the routing step once the folder is signed.
                mESignatureRemoteService.UpdateFolderStatus(New ESignatureServiceFolder With {.Id = mFolder.FolderID, .Status = Status}, mFolder.AttachmentID, True)
            End If

            Dim oFolder As ESignatureFolderModel = mESignaturePresentationService.UpdateESignatureFolder(mFolder.AttachmentID, mFolder.ToFolderModel())
            If InWorkflow AndAlso Not fHadDraft Then
                oWorkItem = DirectCast(mESignaturePresentationService, IAttachmentPresentationService).CreateSignatureStep(mFolder.AttachmentID)
            End If

            SaveNewRecipients()

            Main.App.OnESignatureFolderChanged(If(oFolder, mFolder.ToFolderModel()), oWorkItem)
            MTCUtil.StandardUtil.PlaySound(M2Common.ApplicationSound.Save)
            Return True
        Catch ex As Exception
            M2Common.ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Sending for eSignature")
            Return False
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Recipients whose e-mail address the program does not know yet become recipients of the
    ''' program too. A failure here does not undo the sending.
    ''' </summary>
    Private Sub SaveNewRecipients()
        Try
            Dim ds As New M2Common.DB
            For Each oUser As ESignatureUser In mFolder.Recipients
                If M2Common.Util.FindRow(Main.Data.Cache.Recipient, "Email=" & M2Common.Util.SQLStr(oUser.Email), Nothing, DataViewRowState.CurrentRows) IsNot Nothing Then Continue For
                If ds.Recipient.Select("Email=" & M2Common.Util.SQLStr(oUser.Email)).Length > 0 Then Continue For
                Dim oRow As M2Common.DB_1_0.RecipientRow = ds.Recipient.NewRecipientRow
                oRow.RecipientName = oUser.Name
                oRow.Email = oUser.Email
                oRow.SendEmail = True
                ds.Recipient.AddRecipientRow(oRow)
            Next
            If ds.Recipient.Count > 0 Then Main.Data.RecipientUpdate(ds)
        Catch ex As Exception
            M2Common.ExUtil.ExLog(ex, M2Common.MTErrorLevel.Error, True)
        End Try
    End Sub

#End Region

#Region " Tagging "

    Private Function TagPictures() As PictureBox()
        Return New PictureBox() {pbSignHere, pbInitialHere, pbFullNameHere, pbTitleHere, pbCompanyHere, pbDateSigned}
    End Function

    Private Function TagTypeOf(ByVal pb As PictureBox) As TagType
        If pb Is pbSignHere Then Return TagType.Signature
        If pb Is pbInitialHere Then Return TagType.Initials
        If pb Is pbFullNameHere Then Return TagType.FullName
        If pb Is pbTitleHere Then Return TagType.Title
        If pb Is pbCompanyHere Then Return TagType.Company
        Return TagType.DateSigned
    End Function

    Private Function TagImageOf(ByVal type As TagType) As Image
        Dim pb As PictureBox = TagPictures().FirstOrDefault(Function(p) TagTypeOf(p) = type)
        Return If(pb Is Nothing, Nothing, TryCast(pb.Tag, Image))
    End Function

    Private Shared Function FadedImage(ByVal source As Image) As Image
        Dim oFaded As New Bitmap(source.Width, source.Height)
        Using g As Graphics = Graphics.FromImage(oFaded)
            Dim oMatrix As New ColorMatrix With {.Matrix33 = 0.35F}
            Using oAttributes As New ImageAttributes
                oAttributes.SetColorMatrix(oMatrix)
                g.DrawImage(source, New Rectangle(0, 0, source.Width, source.Height), 0, 0, source.Width, source.Height, GraphicsUnit.Pixel, oAttributes)
            End Using
        End Using
        Return oFaded
    End Function

    ''' <summary>
    ''' Shows the document with the tags placed so far; the tags are placed for the signers.
    ''' </summary>
    Private Sub btnTagDocument_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTagDocument.Click
        If Not ValidateRecipients() Then Return
        If msDocumentPath Is Nothing OrElse Not IO.Path.GetExtension(msDocumentPath).Equals(".pdf", StringComparison.OrdinalIgnoreCase) Then
            MsgBox("Only PDF documents can be tagged for signing.", MsgBoxStyle.Exclamation, "eSignature")
            Return
        End If

        Try
            Me.Cursor = Cursors.WaitCursor
            ' The page is shown first, so the viewer has its size when the document opens.
            tabESignature.SelectedTab = pageTagging.Tab
            If mPDFViewer Is Nothing Then
                mPDFViewer = New FoxitPDFViewer With {.Dock = DockStyle.Fill}
                pnlPDFViewer.Controls.Add(mPDFViewer)
                mPDFViewer.OnLoad()
                mPDFViewer.SetLicense()
                mPDFViewer.ZoomLevel = 100
                DirectCast(mPDFViewer, IPDFViewer).OpenFile(msDocumentPath)
            End If

            ' Tags the recipients brought along (a draft opened again) are shown the first time.
            ' A tag that cannot be placed on the document stays with its recipient as it was.
            If Not mWasTaggingAttempted Then
                For Each oPanel As ESignatureRecipientInputPanel In FilledRecipients()
                    For Each oTag As Tag In oPanel.Tags
                        Dim oImage As Image = TagImageOf(oTag.Type)
                        Dim oAnnot As ESigAnnotCache = Nothing
                        Try
                            If oImage IsNot Nothing AndAlso oTag.Position IsNot Nothing Then
                                Dim oRect As FoxitViewerTagRect = ESigAnnotCache.FromDocuSignCoordinates(oTag, oImage, mPDFViewer)
                                oAnnot = New ESigAnnotCache With {
                                    .PageIndex = CShort(oRect.TopLeft.Item1), .Name = oPanel.RecipientName, .Email = oPanel.Email,
                                    .SigningOrder = oPanel.SigningOrder, .TagType = oTag.Type, .Image = oImage,
                                    .TopLeft = oRect.TopLeft.Item2, .BottomRight = oRect.BottomRight.Item2,
                                    .PageHeight = mPDFViewer.GetPageHeight(CShort(oRect.TopLeft.Item1))}
                            End If
                        Catch ex As Exception
                            M2Common.ExUtil.ExLog(ex, M2Common.MTErrorLevel.Error, True)
                        End Try
                        If oAnnot IsNot Nothing Then
                            _CommittedAnnotCollection.Add(oAnnot)
                        Else
                            mKeptTags.Add(New KeyValuePair(Of ESignatureRecipientInputPanel, Tag)(oPanel, oTag))
                        End If
                    Next
                Next
                mWasTaggingAttempted = True
            End If

            ' A recipient moved in the signing order keeps the tags placed for it.
            For Each oAnnot As ESigAnnotCache In _CommittedAnnotCollection
                Dim oOwner As ESignatureRecipientInputPanel = FilledRecipients().FirstOrDefault(Function(p) p.RecipientName = oAnnot.Name AndAlso p.Email = oAnnot.Email)
                If oOwner IsNot Nothing Then oAnnot.SigningOrder = oOwner.SigningOrder
            Next

            _WorkingAnnotCollection = New List(Of ESigAnnotCache)(_CommittedAnnotCollection)
            For Each oAnnot As ESigAnnotCache In _WorkingAnnotCollection
                AddTagBox(oAnnot)
            Next

            cboTagRecipients.DataSource = FilledRecipients().Where(Function(p) p.Role = RecipientRole.Signer).ToList()
            cboTagRecipients.Value = Nothing
            RefreshTagRecipient()
        Catch ex As Exception
            LeaveTagging()
            M2Common.ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Opening Document")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The placed tags become the recipients' tags.
    ''' </summary>
    Private Sub btnTagOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTagOK.Click
        _CommittedAnnotCollection = New List(Of ESigAnnotCache)(_WorkingAnnotCollection)
        For Each oPanel As ESignatureRecipientInputPanel In FilledRecipients()
            Dim oUser As ESignatureUser = oPanel.ToUser()
            Dim oPanelRef As ESignatureRecipientInputPanel = oPanel
            oPanel.Tags = _CommittedAnnotCollection.Where(Function(a) a.DoesUserMatch(oUser)).Select(AddressOf ToTag) _
                .Concat(mKeptTags.Where(Function(k) k.Key Is oPanelRef).Select(Function(k) k.Value)).ToList()
        Next
        LeaveTagging()
    End Sub

    ''' <summary>
    ''' Tags placed since the document was shown are dropped.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        LeaveTagging()
    End Sub

    Private Sub LeaveTagging()
        mDragHandler.CancelDrag()
        For Each pb As PictureBox In mTagBoxes.Values
            pb.Parent.Controls.Remove(pb)
            pb.Dispose()
        Next
        mTagBoxes.Clear()
        _WorkingAnnotCollection = New List(Of ESigAnnotCache)
        tabESignature.SelectedTab = pageInitialSetup.Tab
    End Sub

    Private Shared Function ToTag(ByVal oAnnot As ESigAnnotCache) As Tag
        Dim pt As Point = oAnnot.ToDocuSignCoordinates()
        Return New Tag With {.Type = oAnnot.TagType, .Position = New Position With {.PageNumber = oAnnot.PageIndex + 1, .PositionX = pt.X, .PositionY = pt.Y}}
    End Function

    Private ReadOnly Property SelectedTagRecipient As ESignatureRecipientInputPanel
        Get
            Return TryCast(cboTagRecipients.Value, ESignatureRecipientInputPanel)
        End Get
    End Property

    Private Sub cboTagRecipients_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboTagRecipients.ValueChanged
        RefreshTagRecipient()
    End Sub

    ''' <summary>
    ''' The pictures can be dragged only while a recipient is chosen; they show faded otherwise.
    ''' </summary>
    Private Sub RefreshTagRecipient()
        Dim oRecipient As ESignatureRecipientInputPanel = SelectedTagRecipient
        lblName.Text = If(oRecipient Is Nothing, "Name", oRecipient.RecipientName)
        lblEmail.Text = If(oRecipient Is Nothing, "Email", oRecipient.Email)
        For Each pb As PictureBox In TagPictures()
            Dim oActive As Image = TryCast(pb.Tag, Image)
            If oActive Is Nothing Then Continue For
            pb.Image = If(oRecipient IsNot Nothing, oActive, _InactiveImages(oActive))
            pb.Cursor = If(oRecipient IsNot Nothing, Cursors.Hand, Cursors.Default)
        Next
    End Sub

    Private Sub TagPicture_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbSignHere.MouseDown, pbInitialHere.MouseDown, pbFullNameHere.MouseDown, pbTitleHere.MouseDown, pbCompanyHere.MouseDown, pbDateSigned.MouseDown
        If e.Button <> MouseButtons.Left OrElse SelectedTagRecipient Is Nothing Then Return
        Dim pb As PictureBox = DirectCast(sender, PictureBox)
        mDragHandler.BeginDrag(pb, TagTypeOf(pb), e.Location)
    End Sub

    Private Sub TagPicture_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbSignHere.MouseUp, pbInitialHere.MouseUp, pbFullNameHere.MouseUp, pbTitleHere.MouseUp, pbCompanyHere.MouseUp, pbDateSigned.MouseUp
        If mDragHandler.IsDragging Then mDragHandler.EndDrag()
    End Sub

    ''' <summary>
    ''' A picture dropped wholly on one page becomes a tag of the chosen recipient there.
    ''' </summary>
    Private Sub mDragHandler_TagDropped(ByVal type As TagType, ByVal TagImage As Image, ByVal ScreenLocation As Point) Handles mDragHandler.TagDropped
        Dim oRecipient As ESignatureRecipientInputPanel = SelectedTagRecipient
        If mPDFViewer Is Nothing OrElse oRecipient Is Nothing OrElse TagImage Is Nothing Then Return

        Dim ptClient As Point = mPDFViewer.PointToClient(ScreenLocation)
        Dim oTopLeft As M2Common.Tuple(Of Integer, PointF) = IPDFViewerUtil.CalcPagePoint(mPDFViewer, ptClient)
        Dim oBottomRight As M2Common.Tuple(Of Integer, PointF) = IPDFViewerUtil.CalcPagePoint(mPDFViewer, New Point(ptClient.X + TagImage.Width, ptClient.Y + TagImage.Height))
        If oTopLeft Is Nothing OrElse oBottomRight Is Nothing OrElse oTopLeft.Item1 <> oBottomRight.Item1 Then Return

        Dim oAnnot As New ESigAnnotCache With {
            .PageIndex = CShort(oTopLeft.Item1), .Name = oRecipient.RecipientName, .Email = oRecipient.Email,
            .SigningOrder = oRecipient.SigningOrder, .TagType = type, .Image = TagImage,
            .TopLeft = oTopLeft.Item2, .BottomRight = oBottomRight.Item2,
            .PageHeight = mPDFViewer.GetPageHeight(CShort(oTopLeft.Item1))}
        _WorkingAnnotCollection.Add(oAnnot)
        AddTagBox(oAnnot)
    End Sub

    ''' <summary>
    ''' Each placed tag shows as its picture over the page; the animation timer keeps it on its
    ''' place while the document scrolls or zooms.
    ''' </summary>
    Private Sub AddTagBox(ByVal oAnnot As ESigAnnotCache)
        Dim pb As New PictureBox With {.Image = oAnnot.Image, .SizeMode = PictureBoxSizeMode.StretchImage, .BorderStyle = BorderStyle.FixedSingle}
        tipMain.SetToolTip(pb, oAnnot.Name & " <" & oAnnot.Email & ">")
        mPDFViewer.Controls.Add(pb)
        pb.BringToFront()
        mTagBoxes(oAnnot) = pb
        PositionTagBox(oAnnot, pb)
    End Sub

    Private Sub PositionTagBox(ByVal oAnnot As ESigAnnotCache, ByVal pb As PictureBox)
        Dim x1, y1, x2, y2 As Integer
        If Not mPDFViewer.ConvertPageCoordToClientCoord(oAnnot.PageIndex, oAnnot.TopLeft.X, oAnnot.TopLeft.Y, x1, y1) Then Return
        If Not mPDFViewer.ConvertPageCoordToClientCoord(oAnnot.PageIndex, oAnnot.BottomRight.X, oAnnot.BottomRight.Y, x2, y2) Then Return
        Dim oBounds As Rectangle = Rectangle.FromLTRB(Math.Min(x1, x2), Math.Min(y1, y2), Math.Max(x1, x2), Math.Max(y1, y2))
        If pb.Bounds <> oBounds Then pb.Bounds = oBounds
    End Sub

    Private Sub RemoveTag(ByVal oAnnot As ESigAnnotCache)
        _WorkingAnnotCollection.Remove(oAnnot)
        Dim pb As PictureBox = Nothing
        If mTagBoxes.TryGetValue(oAnnot, pb) Then
            mTagBoxes.Remove(oAnnot)
            pb.Parent.Controls.Remove(pb)
            pb.Dispose()
        End If
    End Sub

#End Region

#Region " Animation and messages "

    ''' <summary>
    ''' Moves what is being dragged (a tag picture or a recipient row) with the cursor, and keeps
    ''' the placed tags on their pages.
    ''' </summary>
    Private Sub timDragAnimation_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timDragAnimation.Tick
        If mDragHandler IsNot Nothing AndAlso mDragHandler.IsDragging Then mDragHandler.MoveToCursor()

        If _DragItem IsNot Nothing Then
            If (Control.MouseButtons And MouseButtons.Left) = 0 Then
                EndRecipientDrag()
            Else
                Dim pt As Point = pnlRecipients.PointToClient(Cursor.Position)
                _DragItem.Top = pt.Y - mDragOffset.Y
            End If
        End If

        If mPDFViewer IsNot Nothing AndAlso mTagBoxes.Count > 0 Then
            For Each oEntry As KeyValuePair(Of ESigAnnotCache, PictureBox) In mTagBoxes
                PositionTagBox(oEntry.Key, oEntry.Value)
            Next
        End If
    End Sub

    ''' <summary>
    ''' A right click on a placed tag takes it off the page (the viewer gets neither button
    ''' message); Escape drops what is being dragged.
    ''' </summary>
    Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        Select Case m.Msg
            Case WM_RBUTTONDOWN
                For Each oEntry As KeyValuePair(Of ESigAnnotCache, PictureBox) In mTagBoxes
                    If oEntry.Value.IsHandleCreated AndAlso oEntry.Value.Handle = m.HWnd Then
                        RemoveTag(oEntry.Key)
                        mfSwallowRightButtonUp = True
                        Return True
                    End If
                Next
            Case WM_RBUTTONUP
                If mfSwallowRightButtonUp Then
                    mfSwallowRightButtonUp = False
                    Return True
                End If
            Case WM_KEYDOWN
                If Form.ActiveForm Is Me AndAlso CInt(m.WParam) = Keys.Escape Then
                    If mDragHandler.IsDragging Then
                        mDragHandler.CancelDrag()
                        Return True
                    ElseIf _DragItem IsNot Nothing Then
                        _DragItem = Nothing
                        LayoutRecipients()
                        Return True
                    End If
                End If
        End Select
        Return False
    End Function

#End Region

End Class
