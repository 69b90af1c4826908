Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinTabControl

Partial Public Class frmAgenda
    Inherits GarnoDor.Controls.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance("Section", 4567110)
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance("Consent", 60987860)
        Dim Override2 As Infragistics.Win.UltraWinTree.Override = New Infragistics.Win.UltraWinTree.Override()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAgenda))
        CType(Me.treeMain, System.Windows.Forms.Control).AllowDrop = True
        Appearance21.FontData.BoldAsString = "True"
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.ForeColor = System.Drawing.Color.RoyalBlue
        Me.treeMain.Appearances.Add(Appearance21)
        Me.treeMain.Appearances.Add(Appearance22)
        Me.treeMain.ColumnSettings.AutoFitColumns = Infragistics.Win.UltraWinTree.AutoFitColumns.ResizeAllColumns
        Me.treeMain.ColumnSettings.CellWrapText = Infragistics.Win.DefaultableBoolean.[True]
        Me.tbForm.SetContextMenuUltra(Me.treeMain, "AgendaTree")
        CType(Me.treeMain, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeMain.HideSelection = False
        Me.treeMain.ImageList = Me.imlTree
        CType(Me.treeMain, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 0)
        CType(Me.treeMain, System.Windows.Forms.Control).Name = "treeMain"
        Override2.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Override2.SelectionType = Infragistics.Win.UltraWinTree.SelectType.Extended
        Me.treeMain.Override = Override2
        CType(Me.treeMain, System.Windows.Forms.Control).Size = New System.Drawing.Size(200, 369)
        CType(Me.treeMain, System.Windows.Forms.Control).TabIndex = 0
        Me.imlTree.ImageStream = CType(resources.GetObject("imlTree.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlTree.TransparentColor = System.Drawing.Color.Transparent
        Me.imlTree.Images.SetKeyName(0, "")
        Me.imlTree.Images.SetKeyName(1, "")
        Me.imlTree.Images.SetKeyName(2, "")
        Me.imlTree.Images.SetKeyName(3, "")
        Me.imlTree.Images.SetKeyName(4, "")
        Me.imlTree.Images.SetKeyName(5, "bookmark.png")
        Me.imlTree.Images.SetKeyName(6, "user_thumbsdown.png")
        Me.imlTree.Images.SetKeyName(7, "user_thumbsup.png")
        Me.imlTree.Images.SetKeyName(8, "user3.png")
        Me.imlTree.Images.SetKeyName(9, "large_attachment")
        Me.imlTree.Images.SetKeyName(10, "link.png")
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(195, Byte), Integer))
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.FontData.Name = "Verdana"
        Appearance23.FontData.SizeInPoints = 10.0!
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(56, Byte), Integer))
        Appearance23.TextHAlignAsString = "Center"
        Appearance23.TextVAlignAsString = "Middle"
        Me.lblHeading.Appearance = Appearance23
        Me.tbForm.SetContextMenuUltra(Me.lblHeading, "AgendaMeetings")
        Me.lblHeading.Cursor = System.Windows.Forms.Cursors.Default
        CType(Me.lblHeading, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Top
        CType(Me.lblHeading, System.Windows.Forms.Control).Location = New System.Drawing.Point(36, 0)
        CType(Me.lblHeading, System.Windows.Forms.Control).Name = "lblHeading"
        CType(Me.lblHeading, System.Windows.Forms.Control).Size = New System.Drawing.Size(933, 24)
        CType(Me.lblHeading, System.Windows.Forms.Control).TabIndex = 0
        Me.lblHeading.Text = "Agenda Wizard"
        Me.tipMain.SetToolTip(Me.lblHeading, "Right-Click to select a Meeting")
        Me.lblHeading.UseMnemonic = False
        Me.cmdNextMeeting.AcceptsFocus = False
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(195, Byte), Integer))
        Appearance24.Image = CType(resources.GetObject("Appearance54.Image"), Object)
        Appearance24.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance24.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.cmdNextMeeting.Appearance = Appearance24
        Me.cmdNextMeeting.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.tbForm.SetContextMenuUltra(Me.cmdNextMeeting, "AgendaMeetings")
        Me.cmdNextMeeting.Cursor = System.Windows.Forms.Cursors.Hand
        CType(Me.cmdNextMeeting, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Right
        Appearance25.Image = CType(resources.GetObject("Appearance55.Image"), Object)
        Me.cmdNextMeeting.HotTrackAppearance = Appearance25
        CType(Me.cmdNextMeeting, System.Windows.Forms.Control).Location = New System.Drawing.Point(969, 0)
        CType(Me.cmdNextMeeting, System.Windows.Forms.Control).Name = "cmdNextMeeting"
        Me.cmdNextMeeting.ShowFocusRect = False
        Me.cmdNextMeeting.ShowOutline = False
        CType(Me.cmdNextMeeting, System.Windows.Forms.Control).Size = New System.Drawing.Size(36, 24)
        CType(Me.cmdNextMeeting, System.Windows.Forms.Control).TabIndex = 1
        Me.tipMain.SetToolTip(Me.cmdNextMeeting, "Next Meeting")
        Me.cmdNextMeeting.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.cmdNextMeeting.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.cmdNextMeeting.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdPreviousMeeting.AcceptsFocus = False
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(195, Byte), Integer))
        Appearance26.Image = CType(resources.GetObject("Appearance56.Image"), Object)
        Appearance26.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance26.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.cmdPreviousMeeting.Appearance = Appearance26
        Me.cmdPreviousMeeting.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.tbForm.SetContextMenuUltra(Me.cmdPreviousMeeting, "AgendaMeetings")
        Me.cmdPreviousMeeting.Cursor = System.Windows.Forms.Cursors.Hand
        CType(Me.cmdPreviousMeeting, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Left
        Appearance27.Image = CType(resources.GetObject("Appearance57.Image"), Object)
        Me.cmdPreviousMeeting.HotTrackAppearance = Appearance27
        CType(Me.cmdPreviousMeeting, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 0)
        CType(Me.cmdPreviousMeeting, System.Windows.Forms.Control).Name = "cmdPreviousMeeting"
        Me.cmdPreviousMeeting.ShowFocusRect = False
        Me.cmdPreviousMeeting.ShowOutline = False
        CType(Me.cmdPreviousMeeting, System.Windows.Forms.Control).Size = New System.Drawing.Size(36, 24)
        CType(Me.cmdPreviousMeeting, System.Windows.Forms.Control).TabIndex = 2
        Me.tipMain.SetToolTip(Me.cmdPreviousMeeting, "Previous Meeting")
        Me.cmdPreviousMeeting.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.cmdPreviousMeeting.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.cmdPreviousMeeting.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.frmAgenda_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmAgenda_Fill_Panel.Controls.Add(Me.tabOuter)
        Me.frmAgenda_Fill_Panel.Controls.Add(Me.splitTree)
        Me.frmAgenda_Fill_Panel.Controls.Add(Me.pnlTree)
        Me.frmAgenda_Fill_Panel.Controls.Add(Me.pnlFooter)
        Me.frmAgenda_Fill_Panel.Controls.Add(Me.pnlHeader)
        Me.frmAgenda_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmAgenda_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmAgenda_Fill_Panel.Location = New System.Drawing.Point(0, 50)
        Me.frmAgenda_Fill_Panel.Name = "frmAgenda_Fill_Panel"
        Me.frmAgenda_Fill_Panel.Size = New System.Drawing.Size(1005, 460)
        Me.frmAgenda_Fill_Panel.TabIndex = 0
        CType(Me.tabOuter, System.Windows.Forms.Control).Controls.Add(Me.UltraTabSharedControlsPage2)
        CType(Me.tabOuter, System.Windows.Forms.Control).Controls.Add(Me.pgeAddItems)
        CType(Me.tabOuter, System.Windows.Forms.Control).Controls.Add(Me.pgeEditor)
        CType(Me.tabOuter, System.Windows.Forms.Control).Controls.Add(Me.pgeTime)
        CType(Me.tabOuter, System.Windows.Forms.Control).Controls.Add(Me.pgeAgendaUpdateRequests)
        CType(Me.tabOuter, System.Windows.Forms.Control).Controls.Add(Me.pgeChanges)
        CType(Me.tabOuter, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Fill
        CType(Me.tabOuter, System.Windows.Forms.Control).Location = New System.Drawing.Point(204, 24)
        CType(Me.tabOuter, System.Windows.Forms.Control).Name = "tabOuter"
        Me.tabOuter.SharedControlsPage = Me.UltraTabSharedControlsPage2
        CType(Me.tabOuter, System.Windows.Forms.Control).Size = New System.Drawing.Size(801, 408)
        Me.tabOuter.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Wizard
        CType(Me.tabOuter, System.Windows.Forms.Control).TabIndex = 6
        UltraTab1.TabPage = Me.pgeAddItems
        UltraTab1.Text = "tab1"
        UltraTab2.TabPage = Me.pgeEditor
        UltraTab2.Text = "tab2"
        UltraTab3.TabPage = Me.pgeTime
        UltraTab3.Text = "Time Dimensions"
        UltraTab4.TabPage = Me.pgeAgendaUpdateRequests
        UltraTab4.Text = "tab3"
        UltraTab5.TabPage = Me.pgeChanges
        UltraTab5.Text = "tab4"
        Me.tabOuter.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5})
        CType(Me.UltraTabSharedControlsPage2, System.Windows.Forms.Control).Location = New System.Drawing.Point(-10000, -10000)
        CType(Me.UltraTabSharedControlsPage2, System.Windows.Forms.Control).Name = "UltraTabSharedControlsPage2"
        CType(Me.UltraTabSharedControlsPage2, System.Windows.Forms.Control).Size = New System.Drawing.Size(801, 408)
        Me.splitTree.BackColor = System.Drawing.SystemColors.Control
        Me.splitTree.Cursor = System.Windows.Forms.Cursors.SizeWE
        CType(Me.splitTree, System.Windows.Forms.Control).Location = New System.Drawing.Point(200, 24)
        CType(Me.splitTree, System.Windows.Forms.Control).Name = "splitTree"
        CType(Me.splitTree, System.Windows.Forms.Control).Size = New System.Drawing.Size(4, 408)
        CType(Me.splitTree, System.Windows.Forms.Control).TabIndex = 3
        Me.splitTree.TabStop = False
        Me.pnlTree.Controls.Add(Me.Panel6)
        Me.pnlTree.Controls.Add(Me.Panel5)
        Me.pnlTree.Controls.Add(Me.lblMeetingTime)
        CType(Me.pnlTree, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Left
        CType(Me.pnlTree, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 24)
        CType(Me.pnlTree, System.Windows.Forms.Control).Name = "pnlTree"
        CType(Me.pnlTree, System.Windows.Forms.Control).Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        CType(Me.pnlTree, System.Windows.Forms.Control).Size = New System.Drawing.Size(200, 408)
        CType(Me.pnlTree, System.Windows.Forms.Control).TabIndex = 5
        Me.Panel6.Controls.Add(Me.treeMain)
        CType(Me.Panel6, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Fill
        CType(Me.Panel6, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 22)
        CType(Me.Panel6, System.Windows.Forms.Control).Name = "Panel6"
        CType(Me.Panel6, System.Windows.Forms.Control).Size = New System.Drawing.Size(200, 369)
        CType(Me.Panel6, System.Windows.Forms.Control).TabIndex = 7
        Me.Panel5.AutoSize = True
        Me.Panel5.Controls.Add(Me.LinkLabel1)
        Me.Panel5.Controls.Add(Me.lblEstSize)
        Me.Panel5.Controls.Add(Me.btnPass)
        Me.Panel5.Controls.Add(Me.btnWarning)
        Me.Panel5.Controls.Add(Me.btnFail)
        CType(Me.Panel5, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Bottom
        CType(Me.Panel5, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 391)
        CType(Me.Panel5, System.Windows.Forms.Control).Name = "Panel5"
        CType(Me.Panel5, System.Windows.Forms.Control).Size = New System.Drawing.Size(200, 16)
        CType(Me.Panel5, System.Windows.Forms.Control).TabIndex = 6
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CType(Me.LinkLabel1, System.Windows.Forms.Label).AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(105, 3)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(96, 13)
        Me.LinkLabel1.TabIndex = 1
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Show Attachments"
        CType(Me.lblEstSize, Infragistics.Win.Misc.AutoSizeControlBase).AutoSize = True
        Me.lblEstSize.BackColorInternal = System.Drawing.Color.Transparent
        CType(Me.lblEstSize, System.Windows.Forms.Control).Location = New System.Drawing.Point(29, 3)
        CType(Me.lblEstSize, System.Windows.Forms.Control).Name = "lblEstSize"
        CType(Me.lblEstSize, System.Windows.Forms.Control).Size = New System.Drawing.Size(0, 0)
        CType(Me.lblEstSize, System.Windows.Forms.Control).TabIndex = 2
        Appearance28.BackColor = System.Drawing.Color.Transparent
        Appearance28.BackColor2 = System.Drawing.Color.Transparent
        Appearance28.Image = My.Resources.Resources.check
        Me.btnPass.Appearance = Appearance28
        Me.btnPass.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        CType(Me.btnPass, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Left
        Appearance29.BorderColor = System.Drawing.SystemColors.Control
        Me.btnPass.HotTrackAppearance = Appearance29
        CType(Me.btnPass, System.Windows.Forms.Control).Location = New System.Drawing.Point(52, 0)
        CType(Me.btnPass, System.Windows.Forms.Control).Name = "btnPass"
        CType(Me.btnPass, System.Windows.Forms.Control).Size = New System.Drawing.Size(26, 16)
        CType(Me.btnPass, System.Windows.Forms.Control).TabIndex = 47
        Me.btnPass.UseAppStyling = False
        Me.btnPass.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPass.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        CType(Me.btnPass, System.Windows.Forms.Control).Visible = False
        Appearance30.BackColor = System.Drawing.Color.Transparent
        Appearance30.BackColor2 = System.Drawing.Color.Transparent
        Appearance30.Image = My.Resources.Resources.warning
        Me.btnWarning.Appearance = Appearance30
        Me.btnWarning.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        CType(Me.btnWarning, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Left
        Appearance31.BorderColor = System.Drawing.SystemColors.Control
        Me.btnWarning.HotTrackAppearance = Appearance31
        CType(Me.btnWarning, System.Windows.Forms.Control).Location = New System.Drawing.Point(26, 0)
        CType(Me.btnWarning, System.Windows.Forms.Control).Name = "btnWarning"
        CType(Me.btnWarning, System.Windows.Forms.Control).Size = New System.Drawing.Size(26, 16)
        CType(Me.btnWarning, System.Windows.Forms.Control).TabIndex = 49
        Me.btnWarning.UseAppStyling = False
        Me.btnWarning.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnWarning.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        CType(Me.btnWarning, System.Windows.Forms.Control).Visible = False
        Appearance32.BackColor = System.Drawing.Color.Transparent
        Appearance32.BackColor2 = System.Drawing.Color.Transparent
        Appearance32.Image = My.Resources.Resources.forbidden
        Me.btnFail.Appearance = Appearance32
        Me.btnFail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        CType(Me.btnFail, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Left
        Appearance33.BorderColor = System.Drawing.SystemColors.Control
        Me.btnFail.HotTrackAppearance = Appearance33
        CType(Me.btnFail, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 0)
        CType(Me.btnFail, System.Windows.Forms.Control).Name = "btnFail"
        CType(Me.btnFail, System.Windows.Forms.Control).Size = New System.Drawing.Size(26, 16)
        CType(Me.btnFail, System.Windows.Forms.Control).TabIndex = 48
        Me.btnFail.UseAppStyling = False
        Me.btnFail.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnFail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        CType(Me.btnFail, System.Windows.Forms.Control).Visible = False
        Appearance34.BackColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance34.BackColor2 = System.Drawing.Color.White
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Appearance34.TextHAlignAsString = "Center"
        Appearance34.TextVAlignAsString = "Middle"
        Me.lblMeetingTime.Appearance = Appearance34
        Me.lblMeetingTime.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMeetingTime.Cursor = System.Windows.Forms.Cursors.Hand
        CType(Me.lblMeetingTime, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Top
        Me.lblMeetingTime.FocusNextOnClick = False
        CType(Me.lblMeetingTime, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 0)
        CType(Me.lblMeetingTime, System.Windows.Forms.Control).Name = "lblMeetingTime"
        Me.lblMeetingTime.Padding = New System.Drawing.Size(4, 0)
        CType(Me.lblMeetingTime, System.Windows.Forms.Control).Size = New System.Drawing.Size(200, 22)
        CType(Me.lblMeetingTime, System.Windows.Forms.Control).TabIndex = 5
        Me.lblMeetingTime.Text = "Click to Schedule Items"
        Me.pnlFooter.Controls.Add(Me.cmdClose)
        CType(Me.pnlFooter, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Bottom
        CType(Me.pnlFooter, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 432)
        CType(Me.pnlFooter, System.Windows.Forms.Control).Name = "pnlFooter"
        CType(Me.pnlFooter, System.Windows.Forms.Control).Size = New System.Drawing.Size(1005, 28)
        CType(Me.pnlFooter, System.Windows.Forms.Control).TabIndex = 2
        CType(Me.pnlFooter, System.Windows.Forms.Control).Visible = False
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        CType(Me.cmdClose, System.Windows.Forms.Control).Location = New System.Drawing.Point(428, 8)
        CType(Me.cmdClose, System.Windows.Forms.Control).Name = "cmdClose"
        CType(Me.cmdClose, System.Windows.Forms.Control).Size = New System.Drawing.Size(88, 16)
        CType(Me.cmdClose, System.Windows.Forms.Control).TabIndex = 3
        Me.cmdClose.Text = "Close [Hidden]"
        CType(Me.cmdClose, System.Windows.Forms.Control).Visible = False
        Me.pnlHeader.Controls.Add(Me.lblHeading)
        Me.pnlHeader.Controls.Add(Me.cmdNextMeeting)
        Me.pnlHeader.Controls.Add(Me.cmdPreviousMeeting)
        CType(Me.pnlHeader, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Top
        CType(Me.pnlHeader, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 0)
        CType(Me.pnlHeader, System.Windows.Forms.Control).Name = "pnlHeader"
        CType(Me.pnlHeader, System.Windows.Forms.Control).Size = New System.Drawing.Size(1005, 24)
        CType(Me.pnlHeader, System.Windows.Forms.Control).TabIndex = 1
        CType(Me._frmAgenda_Toolbars_Dock_Area_Left, System.Windows.Forms.Control).AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        CType(Me._frmAgenda_Toolbars_Dock_Area_Left, System.Windows.Forms.Control).BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmAgenda_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        CType(Me._frmAgenda_Toolbars_Dock_Area_Left, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(Me._frmAgenda_Toolbars_Dock_Area_Left, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 50)
        CType(Me._frmAgenda_Toolbars_Dock_Area_Left, System.Windows.Forms.Control).Name = "_frmAgenda_Toolbars_Dock_Area_Left"
        CType(Me._frmAgenda_Toolbars_Dock_Area_Left, System.Windows.Forms.Control).Size = New System.Drawing.Size(0, 460)
        Me._frmAgenda_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        CType(Me._frmAgenda_Toolbars_Dock_Area_Right, System.Windows.Forms.Control).AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        CType(Me._frmAgenda_Toolbars_Dock_Area_Right, System.Windows.Forms.Control).BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmAgenda_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        CType(Me._frmAgenda_Toolbars_Dock_Area_Right, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(Me._frmAgenda_Toolbars_Dock_Area_Right, System.Windows.Forms.Control).Location = New System.Drawing.Point(1005, 50)
        CType(Me._frmAgenda_Toolbars_Dock_Area_Right, System.Windows.Forms.Control).Name = "_frmAgenda_Toolbars_Dock_Area_Right"
        CType(Me._frmAgenda_Toolbars_Dock_Area_Right, System.Windows.Forms.Control).Size = New System.Drawing.Size(0, 460)
        Me._frmAgenda_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        CType(Me._frmAgenda_Toolbars_Dock_Area_Top, System.Windows.Forms.Control).AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        CType(Me._frmAgenda_Toolbars_Dock_Area_Top, System.Windows.Forms.Control).BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmAgenda_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        CType(Me._frmAgenda_Toolbars_Dock_Area_Top, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(Me._frmAgenda_Toolbars_Dock_Area_Top, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 0)
        CType(Me._frmAgenda_Toolbars_Dock_Area_Top, System.Windows.Forms.Control).Name = "_frmAgenda_Toolbars_Dock_Area_Top"
        CType(Me._frmAgenda_Toolbars_Dock_Area_Top, System.Windows.Forms.Control).Size = New System.Drawing.Size(1005, 50)
        Me._frmAgenda_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        CType(Me._frmAgenda_Toolbars_Dock_Area_Bottom, System.Windows.Forms.Control).AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        CType(Me._frmAgenda_Toolbars_Dock_Area_Bottom, System.Windows.Forms.Control).BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmAgenda_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        CType(Me._frmAgenda_Toolbars_Dock_Area_Bottom, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(Me._frmAgenda_Toolbars_Dock_Area_Bottom, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 510)
        CType(Me._frmAgenda_Toolbars_Dock_Area_Bottom, System.Windows.Forms.Control).Name = "_frmAgenda_Toolbars_Dock_Area_Bottom"
        CType(Me._frmAgenda_Toolbars_Dock_Area_Bottom, System.Windows.Forms.Control).Size = New System.Drawing.Size(1005, 0)
        Me._frmAgenda_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        Me.expExcel.FileLimitBehaviour = Infragistics.Win.UltraWinGrid.ExcelExport.FileLimitBehaviour.TruncateData
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        CType(Me, System.Windows.Forms.Form).BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(1005, 510)
        Me.Controls.Add(Me.frmAgenda_Fill_Panel)
        Me.Controls.Add(Me._frmAgenda_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAgenda_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAgenda_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAgenda_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        CType(Me, System.Windows.Forms.Form).MinimumSize = New System.Drawing.Size(569, 441)
        Me.Name = "frmAgenda"
        CType(Me, System.Windows.Forms.Form).Text = "Agenda Wizard"
        CType(Me.pgeResolutions, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.gridResolutions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pgePublicHearings, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.gridPublicHearings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pgeCommunications, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.gridCommunications, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pgeMinutes, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.gridMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pgePublicSpeakers, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.gridSpeakers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pgeAddItems, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabMain, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.pgeEditor, System.Windows.Forms.Control).ResumeLayout(False)
        Me.pnlComments.ResumeLayout(False)
        Me.pnlCommentsBorder.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.txtDuration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlItemTitle.ResumeLayout(False)
        Me.pnlItemTitle.PerformLayout()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDetailsHeading.ResumeLayout(False)
        CType(Me.pgeTime, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.gridTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTimeHeader.ResumeLayout(False)
        CType(Me.pgeAgendaUpdateRequests, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.gridUpdateRequests, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.pgeChanges, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.gridChanges, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.dtAgendaChanges, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.treeMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAgenda_Fill_Panel.ResumeLayout(False)
        CType(Me.tabOuter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabOuter, System.Windows.Forms.Control).ResumeLayout(False)
        Me.pnlTree.ResumeLayout(False)
        Me.pnlTree.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
