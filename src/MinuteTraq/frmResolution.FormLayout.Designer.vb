Partial Class frmResolution
    Inherits GarnoDor.Controls.Form
    Implements IDiagnosticScriptHandler

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmResolution))
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance("Disabled", 268206779)
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance("Enabled", 270315241)
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Shows the next revision.", Infragistics.Win.ToolTipImage.[Default], "Next Revision", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Shows the previous revision.", Infragistics.Win.ToolTipImage.[Default], "Previous Revision", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblWarnings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblWarnings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWarnings.FocusNextOnClick = False
        Me.lblWarnings.Location = New System.Drawing.Point(10, 5)
        Me.lblWarnings.Name = "lblWarnings"
        Me.lblWarnings.Size = New System.Drawing.Size(524, 14)
        Me.lblWarnings.TabIndex = 0
        Me.lblWarnings.UseMnemonic = False
        Me.lblWarnings.WrapText = False
        '
        'pnlHeaderDock
        '
        Me.pnlHeaderDock.Controls.Add(Me.pnlRevision)
        Me.pnlHeaderDock.Controls.Add(Me.lblHeading)
        Me.pnlHeaderDock.Controls.Add(Me.pnlHeaderFields)
        Me.pnlHeaderDock.Controls.Add(Me.lblResolutionID)
        Me.pnlHeaderDock.Controls.Add(Me.lblRevisionInfo)
        Me.pnlHeaderDock.Controls.Add(Me.lblMeetingGroup)
        Me.pnlHeaderDock.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeaderDock.Location = New System.Drawing.Point(8, 8)
        Me.pnlHeaderDock.Name = "pnlHeaderDock"
        Me.pnlHeaderDock.Size = New System.Drawing.Size(547, 204)
        Me.pnlHeaderDock.TabIndex = 0
        '
        'pnlRevision
        '
        Me.pnlRevision.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.pnlRevision.Controls.Add(Me.btnHistoryNext)
        Me.pnlRevision.Controls.Add(Me.btnHistoryBack)
        Me.pnlRevision.Location = New System.Drawing.Point(519, 24)
        Me.pnlRevision.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlRevision.Name = "pnlRevision"
        Me.pnlRevision.Size = New System.Drawing.Size(25, 12)
        Me.pnlRevision.TabIndex = 5
        Me.pnlRevision.Visible = False
        '
        'btnHistoryNext
        '
        Appearance33.FontData.Name = "Webdings"
        Appearance33.FontData.SizeInPoints = 10.0!
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(253, Byte), Integer))
        Appearance33.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(213, Byte), Integer))
        Appearance33.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance33.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.btnHistoryNext.Appearance = Appearance33
        Appearance2.Image = resources.GetObject("Appearance33.Image")
        Appearance1.Image = resources.GetObject("Appearance2.Image")
        Me.btnHistoryNext.Appearances.Add(Appearance2)
        Me.btnHistoryNext.Appearances.Add(Appearance1)
        Me.btnHistoryNext.ButtonStyle = CType(4, Infragistics.Win.UIElementButtonStyle)
        Me.btnHistoryNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnHistoryNext.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance3.ForeColor = System.Drawing.Color.White
        Me.btnHistoryNext.HotTrackAppearance = Appearance3
        Me.btnHistoryNext.ImageSize = New System.Drawing.Size(13, 12)
        Me.btnHistoryNext.Location = New System.Drawing.Point(8, -4)
        Me.btnHistoryNext.Margin = New System.Windows.Forms.Padding(0)
        Me.btnHistoryNext.Name = "btnHistoryNext"
        Me.btnHistoryNext.ShowFocusRect = False
        Me.btnHistoryNext.ShowOutline = False
        Me.btnHistoryNext.Size = New System.Drawing.Size(15, 18)
        Me.btnHistoryNext.TabIndex = 4
        Me.btnHistoryNext.Text = "4"
        UltraToolTipInfo2.ToolTipText = "Shows the next revision."
        UltraToolTipInfo2.ToolTipTitle = "Next Revision"
        Me.tipMain.SetUltraToolTip(Me.btnHistoryNext, UltraToolTipInfo2)
        Me.btnHistoryNext.UseAppStyling = False
        Me.btnHistoryNext.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnHistoryNext.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnHistoryBack
        '
        Appearance5.FontData.Name = "Webdings"
        Appearance5.FontData.SizeInPoints = 10.0!
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(253, Byte), Integer))
        Appearance5.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.btnHistoryBack.Appearance = Appearance5
        Me.btnHistoryBack.ButtonStyle = CType(4, Infragistics.Win.UIElementButtonStyle)
        Me.btnHistoryBack.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnHistoryBack.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.btnHistoryBack.HotTrackAppearance = Appearance4
        Me.btnHistoryBack.ImageSize = New System.Drawing.Size(13, 12)
        Me.btnHistoryBack.Location = New System.Drawing.Point(0, -4)
        Me.btnHistoryBack.Margin = New System.Windows.Forms.Padding(0)
        Me.btnHistoryBack.Name = "btnHistoryBack"
        Me.btnHistoryBack.ShowFocusRect = False
        Me.btnHistoryBack.ShowOutline = False
        Me.btnHistoryBack.Size = New System.Drawing.Size(14, 18)
        Me.btnHistoryBack.TabIndex = 3
        Me.btnHistoryBack.Text = "3"
        UltraToolTipInfo1.ToolTipText = "Shows the previous revision."
        UltraToolTipInfo1.ToolTipTitle = "Previous Revision"
        Me.tipMain.SetUltraToolTip(Me.btnHistoryBack, UltraToolTipInfo1)
        Me.btnHistoryBack.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnHistoryBack.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblMeetingGroup
        '
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance11.TextVAlignAsString = "Middle"
        Me.lblMeetingGroup.Appearance = Appearance11
        Me.lblMeetingGroup.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.lblMeetingGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeetingGroup.InnerBorderPadding = New System.Drawing.Size(2, 0)
        Me.lblMeetingGroup.Location = New System.Drawing.Point(0, 24)
        Me.lblMeetingGroup.Name = "lblMeetingGroup"
        Me.lblMeetingGroup.Size = New System.Drawing.Size(284, 12)
        Me.lblMeetingGroup.TabIndex = 2
        Me.lblMeetingGroup.UseMnemonic = False
        '
        '_frmResolution_Toolbars_Dock_Area_Left
        '
        Me._frmResolution_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmResolution_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmResolution_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmResolution_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmResolution_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 50)
        Me._frmResolution_Toolbars_Dock_Area_Left.Name = "_frmResolution_Toolbars_Dock_Area_Left"
        Me._frmResolution_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 694)
        Me._frmResolution_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmResolution_Toolbars_Dock_Area_Right
        '
        Me._frmResolution_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmResolution_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmResolution_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmResolution_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmResolution_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(580, 50)
        Me._frmResolution_Toolbars_Dock_Area_Right.Name = "_frmResolution_Toolbars_Dock_Area_Right"
        Me._frmResolution_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 694)
        Me._frmResolution_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmResolution_Toolbars_Dock_Area_Top
        '
        Me._frmResolution_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmResolution_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmResolution_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmResolution_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmResolution_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmResolution_Toolbars_Dock_Area_Top.Name = "_frmResolution_Toolbars_Dock_Area_Top"
        Me._frmResolution_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(580, 50)
        Me._frmResolution_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmResolution_Toolbars_Dock_Area_Bottom
        '
        Me._frmResolution_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmResolution_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmResolution_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmResolution_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmResolution_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 744)
        Me._frmResolution_Toolbars_Dock_Area_Bottom.Name = "_frmResolution_Toolbars_Dock_Area_Bottom"
        Me._frmResolution_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(580, 0)
        Me._frmResolution_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'tipMain
        '
        Me.tipMain.ContainingControl = Me
        Me.tipMain.ToolTipImage = CType(3, Infragistics.Win.ToolTipImage)
        '
        'timLockInfo
        '
        Me.timLockInfo.Enabled = True
        Me.timLockInfo.Interval = 5000
        '
        'tmrTitleResize
        '
        Me.tmrTitleResize.Interval = 500
        '
        'ofdBrowse
        '
        Me.ofdBrowse.RestoreDirectory = True
        Me.ofdBrowse.Title = "Select Document"
        '
        'frmResolution
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScrollMargin = New System.Drawing.Size(4, 4)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(580, 744)
        Me.Controls.Add(Me.frmResolution_Fill_Panel)
        Me.Controls.Add(Me._frmResolution_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmResolution_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmResolution_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmResolution_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(569, 441)
        Me.Name = "frmResolution"
        Me.ShowInTaskbar = False
        Me.Text = "New Document"
        Me.pnlHeaderFields.ResumeLayout(False)
        Me.pnlHeaderFields.PerformLayout()
        CType(Me.txtFunctions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProjects, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridResolutionApproval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSponsors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInitiatorUserID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDepartmentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShortTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboResolutionCategoryID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMeetingID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFinImpDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFinImpAffectsBudget, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFinImpInsert.ResumeLayout(False)
        Me.pnlFinImpInsert.PerformLayout()
        Me.pnlBodyHeading.ResumeLayout(False)
        Me.pnlBodyHeading.PerformLayout()
        Me.frmResolution_Fill_Panel.ResumeLayout(False)
        Me.pnlBody.ResumeLayout(False)
        Me.pnlBodyBorder.ResumeLayout(False)
        Me.pnlComments.ResumeLayout(False)
        Me.pnlCommentsBorder.ResumeLayout(False)
        Me.pnlCommentsInsert.ResumeLayout(False)
        Me.pnlCommentsInsert.PerformLayout()
        Me.pnlDiscussion.ResumeLayout(False)
        Me.pnlDiscussionBorder.ResumeLayout(False)
        Me.pnlDiscussionInsert.ResumeLayout(False)
        Me.pnlDiscussionInsert.PerformLayout()
        Me.pnlFinImpDetails.ResumeLayout(False)
        CType(Me.gridResolutionBudgetLine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFinImp.ResumeLayout(False)
        Me.pnlFinImp.PerformLayout()
        Me.pnlRecipientTracking.ResumeLayout(False)
        CType(Me.gridResolutionRecipient, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRecipientTrackingInsert.ResumeLayout(False)
        Me.pnlRecipientTrackingInsert.PerformLayout()
        Me.pnlAttachment.ResumeLayout(False)
        Me.pnlAttachmentInsert.ResumeLayout(False)
        Me.pnlAttachmentInsert.PerformLayout()
        Me.pnlResLink.ResumeLayout(False)
        CType(Me.gridLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlResLinkInsert.ResumeLayout(False)
        Me.pnlResLinkInsert.PerformLayout()
        Me.pnlResolutionApproval.ResumeLayout(False)
        Me.pnlResolutionApprovalInsert.ResumeLayout(False)
        Me.pnlResolutionApprovalInsert.PerformLayout()
        Me.pnlUserFields.ResumeLayout(False)
        Me.pnlUserFields.PerformLayout()
        CType(Me.txtUserMultiSelect4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserMultiSelect2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserMultiSelect3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserMultiSelect1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUserDept2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUserDept1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUserUser2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUserUser1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserDate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserDate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUserLookup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUserLookup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUserLookup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUserLookup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserText2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserText1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlWarnings.ResumeLayout(False)
        Me.pnlWarningsShading.ResumeLayout(False)
        Me.pnlWarningsShading.PerformLayout()
        Me.pnlHeaderDock.ResumeLayout(False)
        Me.pnlRevision.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
