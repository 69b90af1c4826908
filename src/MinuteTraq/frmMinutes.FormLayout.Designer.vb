Partial Class frmMinutes
    Inherits MinuteTraq.GarnoDor.Controls.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMinutes))
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        'lblHeading
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(195, Byte), Integer))
        Appearance41.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance41.FontData.BoldAsString = "True"
        Appearance41.FontData.Name = "Verdana"
        Appearance41.FontData.SizeInPoints = 10.0!
        Appearance41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(56, Byte), Integer))
        Appearance41.TextHAlignAsString = "Center"
        Appearance41.TextVAlignAsString = "Middle"
        Me.lblHeading.Appearance = Appearance41
        Me.tbForm.SetContextMenuUltra(Me.lblHeading, "MinutesMeetings")
        Me.lblHeading.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeading.Location = New System.Drawing.Point(36, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(957, 24)
        Me.lblHeading.TabIndex = 1
        Me.lblHeading.Text = "Minutes Maker"
        Me.tipMain.SetToolTip(Me.lblHeading, "Right-Click to select a Meeting")
        Me.lblHeading.UseMnemonic = False
        'cmdNextMeeting
        Me.cmdNextMeeting.AcceptsFocus = False
        Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(195, Byte), Integer))
        Appearance42.Image = CType(resources.GetObject("Appearance148.Image"), Object)
        Appearance42.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance42.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.cmdNextMeeting.Appearance = Appearance42
        Me.cmdNextMeeting.ButtonStyle = Infragistics.Win.UIElementButtonStyle.PopupSoftBorderless
        Me.tbForm.SetContextMenuUltra(Me.cmdNextMeeting, "MinutesMeetings")
        Me.cmdNextMeeting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdNextMeeting.Dock = System.Windows.Forms.DockStyle.Right
        Appearance43.Image = CType(resources.GetObject("Appearance149.Image"), Object)
        Me.cmdNextMeeting.HotTrackAppearance = Appearance43
        Me.cmdNextMeeting.Location = New System.Drawing.Point(993, 0)
        Me.cmdNextMeeting.Name = "cmdNextMeeting"
        Me.cmdNextMeeting.ShowFocusRect = False
        Me.cmdNextMeeting.ShowOutline = False
        Me.cmdNextMeeting.Size = New System.Drawing.Size(35, 24)
        Me.cmdNextMeeting.TabIndex = 2
        Me.tipMain.SetToolTip(Me.cmdNextMeeting, "Next Meeting")
        Me.cmdNextMeeting.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.cmdNextMeeting.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.cmdNextMeeting.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'cmdPreviousMeeting
        Me.cmdPreviousMeeting.AcceptsFocus = False
        Appearance44.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(195, Byte), Integer))
        Appearance44.Image = CType(resources.GetObject("Appearance150.Image"), Object)
        Appearance44.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance44.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.cmdPreviousMeeting.Appearance = Appearance44
        Me.cmdPreviousMeeting.ButtonStyle = Infragistics.Win.UIElementButtonStyle.PopupSoftBorderless
        Me.tbForm.SetContextMenuUltra(Me.cmdPreviousMeeting, "MinutesMeetings")
        Me.cmdPreviousMeeting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPreviousMeeting.Dock = System.Windows.Forms.DockStyle.Left
        Appearance46.Image = CType(resources.GetObject("Appearance151.Image"), Object)
        Me.cmdPreviousMeeting.HotTrackAppearance = Appearance46
        Me.cmdPreviousMeeting.Location = New System.Drawing.Point(0, 0)
        Me.cmdPreviousMeeting.Name = "cmdPreviousMeeting"
        Me.cmdPreviousMeeting.ShowFocusRect = False
        Me.cmdPreviousMeeting.ShowOutline = False
        Me.cmdPreviousMeeting.Size = New System.Drawing.Size(36, 24)
        Me.cmdPreviousMeeting.TabIndex = 0
        Me.tipMain.SetToolTip(Me.cmdPreviousMeeting, "Previous Meeting")
        Me.cmdPreviousMeeting.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.cmdPreviousMeeting.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.cmdPreviousMeeting.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'frmMinutes_Fill_Panel
        Me.frmMinutes_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmMinutes_Fill_Panel.Controls.Add(Me.pnlDetails)
        Me.frmMinutes_Fill_Panel.Controls.Add(Me.splitTree)
        Me.frmMinutes_Fill_Panel.Controls.Add(Me.pnlNavigator)
        Me.frmMinutes_Fill_Panel.Controls.Add(Me.pnlFooter)
        Me.frmMinutes_Fill_Panel.Controls.Add(Me.pnlHeader)
        Me.frmMinutes_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmMinutes_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmMinutes_Fill_Panel.Location = New System.Drawing.Point(0, 50)
        Me.frmMinutes_Fill_Panel.Name = "frmMinutes_Fill_Panel"
        Me.frmMinutes_Fill_Panel.Size = New System.Drawing.Size(1028, 658)
        Me.frmMinutes_Fill_Panel.TabIndex = 0
        'pnlDetails
        Me.pnlDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.pnlDetails.Controls.Add(Me.tabDetails)
        Me.pnlDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDetails.Location = New System.Drawing.Point(154, 24)
        Me.pnlDetails.Name = "pnlDetails"
        Me.pnlDetails.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlDetails.Size = New System.Drawing.Size(874, 622)
        Me.pnlDetails.TabIndex = 0
        'splitTree
        Me.splitTree.BackColor = System.Drawing.SystemColors.Control
        Me.splitTree.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.splitTree.Location = New System.Drawing.Point(150, 24)
        Me.splitTree.Name = "splitTree"
        Me.splitTree.Size = New System.Drawing.Size(4, 622)
        Me.splitTree.TabIndex = 3
        Me.splitTree.TabStop = False
        'pnlNavigator
        Me.pnlNavigator.Controls.Add(Me.Panel1)
        Me.pnlNavigator.Controls.Add(Me.lblMeetingTime)
        Me.pnlNavigator.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlNavigator.Location = New System.Drawing.Point(0, 24)
        Me.pnlNavigator.Name = "pnlNavigator"
        Me.pnlNavigator.Size = New System.Drawing.Size(150, 622)
        Me.pnlNavigator.TabIndex = 5
        'Panel1
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.treeMain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 22)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(150, 600)
        Me.Panel1.TabIndex = 5
        'Panel2
        Me.Panel2.Controls.Add(Me.lblEstSize)
        Me.Panel2.Controls.Add(Me.LinkLabel1)
        Me.Panel2.Controls.Add(Me.btnPass)
        Me.Panel2.Controls.Add(Me.btnWarning)
        Me.Panel2.Controls.Add(Me.btnFail)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 576)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(150, 24)
        Me.Panel2.TabIndex = 0
        'lblEstSize
        Me.lblEstSize.AutoSize = True
        Me.lblEstSize.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEstSize.Location = New System.Drawing.Point(26, 4)
        Me.lblEstSize.Name = "lblEstSize"
        Me.lblEstSize.Size = New System.Drawing.Size(0, 0)
        Me.lblEstSize.TabIndex = 53
        'LinkLabel1
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(57, 4)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(96, 13)
        Me.LinkLabel1.TabIndex = 52
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Show Attachments"
        'btnPass
        Appearance45.BackColor = System.Drawing.Color.Transparent
        Appearance45.BackColor2 = System.Drawing.Color.Transparent
        Appearance45.Image = My.Resources.Resources.check
        Me.btnPass.Appearance = Appearance45
        Me.btnPass.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.btnPass.Dock = System.Windows.Forms.DockStyle.Left
        Appearance21.BorderColor = System.Drawing.SystemColors.Control
        Me.btnPass.HotTrackAppearance = Appearance21
        Me.btnPass.Location = New System.Drawing.Point(52, 0)
        Me.btnPass.Name = "btnPass"
        Me.btnPass.Size = New System.Drawing.Size(26, 24)
        Me.btnPass.TabIndex = 51
        Me.btnPass.UseAppStyling = False
        Me.btnPass.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPass.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnPass.Visible = False
        'btnWarning
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.BackColor2 = System.Drawing.Color.Transparent
        Appearance3.Image = My.Resources.Resources.warning
        Me.btnWarning.Appearance = Appearance3
        Me.btnWarning.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.btnWarning.Dock = System.Windows.Forms.DockStyle.Left
        Appearance4.BorderColor = System.Drawing.SystemColors.Control
        Me.btnWarning.HotTrackAppearance = Appearance4
        Me.btnWarning.Location = New System.Drawing.Point(26, 0)
        Me.btnWarning.Name = "btnWarning"
        Me.btnWarning.Size = New System.Drawing.Size(26, 24)
        Me.btnWarning.TabIndex = 50
        Me.btnWarning.UseAppStyling = False
        Me.btnWarning.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnWarning.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnWarning.Visible = False
        'btnFail
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Appearance5.BackColor2 = System.Drawing.Color.Transparent
        Appearance5.Image = My.Resources.Resources.forbidden
        Me.btnFail.Appearance = Appearance5
        Me.btnFail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.btnFail.Dock = System.Windows.Forms.DockStyle.Left
        Appearance6.BorderColor = System.Drawing.SystemColors.Control
        Me.btnFail.HotTrackAppearance = Appearance6
        Me.btnFail.Location = New System.Drawing.Point(0, 0)
        Me.btnFail.Name = "btnFail"
        Me.btnFail.Size = New System.Drawing.Size(26, 24)
        Me.btnFail.TabIndex = 49
        Me.btnFail.UseAppStyling = False
        Me.btnFail.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnFail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnFail.Visible = False
        'lblMeetingTime
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Appearance1.TextHAlignAsString = "Center"
        Appearance1.TextVAlignAsString = "Middle"
        Me.lblMeetingTime.Appearance = Appearance1
        Me.lblMeetingTime.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMeetingTime.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMeetingTime.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblMeetingTime.FocusNextOnClick = False
        Me.lblMeetingTime.Location = New System.Drawing.Point(0, 0)
        Me.lblMeetingTime.Name = "lblMeetingTime"
        Me.lblMeetingTime.Padding = New System.Drawing.Size(4, 0)
        Me.lblMeetingTime.Size = New System.Drawing.Size(150, 22)
        Me.lblMeetingTime.TabIndex = 4
        Me.lblMeetingTime.Text = "Click for Meeting Timeline"
        'pnlFooter
        Me.pnlFooter.Controls.Add(Me.cmdClose)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 646)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(1028, 12)
        Me.pnlFooter.TabIndex = 2
        Me.pnlFooter.Visible = False
        'cmdClose
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(428, 0)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(88, 16)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "Close [Hidden]"
        Me.cmdClose.Visible = False
        'pnlHeader
        Me.pnlHeader.Controls.Add(Me.lblHeading)
        Me.pnlHeader.Controls.Add(Me.cmdNextMeeting)
        Me.pnlHeader.Controls.Add(Me.cmdPreviousMeeting)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(1028, 24)
        Me.pnlHeader.TabIndex = 1
        '_frmMinutes_Toolbars_Dock_Area_Left
        Me._frmMinutes_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMinutes_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmMinutes_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmMinutes_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMinutes_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 50)
        Me._frmMinutes_Toolbars_Dock_Area_Left.Name = "_frmMinutes_Toolbars_Dock_Area_Left"
        Me._frmMinutes_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 658)
        Me._frmMinutes_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '_frmMinutes_Toolbars_Dock_Area_Right
        Me._frmMinutes_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMinutes_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmMinutes_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmMinutes_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMinutes_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(1028, 50)
        Me._frmMinutes_Toolbars_Dock_Area_Right.Name = "_frmMinutes_Toolbars_Dock_Area_Right"
        Me._frmMinutes_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 658)
        Me._frmMinutes_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '_frmMinutes_Toolbars_Dock_Area_Top
        Me._frmMinutes_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMinutes_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmMinutes_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmMinutes_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMinutes_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmMinutes_Toolbars_Dock_Area_Top.Name = "_frmMinutes_Toolbars_Dock_Area_Top"
        Me._frmMinutes_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(1028, 50)
        Me._frmMinutes_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '_frmMinutes_Toolbars_Dock_Area_Bottom
        Me._frmMinutes_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMinutes_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmMinutes_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmMinutes_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMinutes_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 708)
        Me._frmMinutes_Toolbars_Dock_Area_Bottom.Name = "_frmMinutes_Toolbars_Dock_Area_Bottom"
        Me._frmMinutes_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(1028, 0)
        Me._frmMinutes_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        'dlgSave
        Me.dlgSave.DefaultExt = "xml"
        Me.dlgSave.Filter = "XML Datasets|*.xml|All files|*.*"
        Me.dlgSave.Title = "Save Minutes Backup Copy"
        'dlgOpen
        Me.dlgOpen.DefaultExt = "xml"
        Me.dlgOpen.Filter = "XML Datasets|*.xml|All files|*.*"
        Me.dlgOpen.Title = "Open Minutes Backup Copy"
        'tip
        Me.tip.ContainingControl = Me
        Me.tip.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        'timAutoSave
        Me.timAutoSave.Interval = 120000
        'timFootPedal
        Me.timFootPedal.Interval = 400.0R
        Me.timFootPedal.SynchronizingObject = Me
        'expExcel
        Me.expExcel.FileLimitBehaviour = Infragistics.Win.UltraWinGrid.ExcelExport.FileLimitBehaviour.TruncateData
        'frmMinutes
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(1028, 708)
        Me.Controls.Add(Me.frmMinutes_Fill_Panel)
        Me.Controls.Add(Me._frmMinutes_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmMinutes_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmMinutes_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmMinutes_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(569, 441)
        Me.Name = "frmMinutes"
        Me.Text = "Minutes Maker"
        Me.pgeAttendance.ResumeLayout(False)
        Me.pnlAttendanceBody.ResumeLayout(False)
        CType(Me.gridAttendance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeVoteInfo.ResumeLayout(False)
        Me.pnlVote.ResumeLayout(False)
        CType(Me.gridMinutesItemVote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlVoteResult.ResumeLayout(False)
        Me.pnlVoteResult.PerformLayout()
        CType(Me.cboNextMeetingID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboVoteResultID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPublicHearing.ResumeLayout(False)
        Me.pnlPublicHearing.PerformLayout()
        CType(Me.cboPublicHearingMeetingID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLegalNotice.ResumeLayout(False)
        Me.pnlLegalNotice.PerformLayout()
        CType(Me.txtLegalNoticePublish, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeStatement.ResumeLayout(False)
        Me.pgeGeneral.ResumeLayout(False)
        Me.pgeGeneral.PerformLayout()
        CType(Me.txtClosed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboOpenedUserID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOpened, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeMinutesItem.ResumeLayout(False)
        Me.pnlComments.ResumeLayout(False)
        Me.pnlCommentsBorder.ResumeLayout(False)
        Me.pnlCommentsHeading.ResumeLayout(False)
        Me.pnlActualStarted.ResumeLayout(False)
        Me.pnlActualStarted.PerformLayout()
        CType(Me.txtDuration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabItemDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabItemDetails.ResumeLayout(False)
        Me.pnlItemTitle.ResumeLayout(False)
        Me.pnlItemTitle.PerformLayout()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeResolutions.ResumeLayout(False)
        CType(Me.gridResolutions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgePublicHearings.ResumeLayout(False)
        CType(Me.gridPublicHearings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeCommunications.ResumeLayout(False)
        CType(Me.gridCommunications, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeMinutes.ResumeLayout(False)
        CType(Me.gridMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeSpeakers.ResumeLayout(False)
        CType(Me.gridSpeakers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeTime.ResumeLayout(False)
        CType(Me.gridTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeChanges.ResumeLayout(False)
        CType(Me.gridChanges, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.dtMinutesChanges, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDetailsHeading.ResumeLayout(False)
        Me.pnlDetailsTile.ResumeLayout(False)
        CType(Me.tabDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDetails.ResumeLayout(False)
        Me.pgeDetailsShared.ResumeLayout(False)
        CType(Me.treeMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmMinutes_Fill_Panel.ResumeLayout(False)
        Me.pnlDetails.ResumeLayout(False)
        Me.pnlNavigator.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        CType(Me.timFootPedal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
