Partial Class frmMediaEncoder
    Inherits MinuteTraq.GarnoDor.Controls.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Determines the settings that this encoder will use when recording and streaming " &
    "media. ", Infragistics.Win.ToolTipImage.[Default], "Support Alert", Infragistics.Win.DefaultableBoolean.[Default])
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Determines the settings that this encoder will use when recording and streaming " &
    "media. ", Infragistics.Win.ToolTipImage.[Default], "Support Alert", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Name of the video device on the encoder. You only need to put part of the name.", Infragistics.Win.ToolTipImage.[Default], "Video Device", Infragistics.Win.DefaultableBoolean.[Default])
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Name of the audio device on the encoder. You only need to put part of the name.", Infragistics.Win.ToolTipImage.[Default], "Audio Device", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo8 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This is the URL of the Encoder PC. This field is " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "used for diag" &
    "nostic purposes to help ensure that" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the encoder is running in time to record the me" &
    "eting.", Infragistics.Win.ToolTipImage.[Default], "Encoder URL", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo9 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This is the URL of the Encoder PC. This field " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "is used for diagnos" &
    "tic purposes to help ensure" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "that the encoder is running in time to record the " &
    "meeting.", Infragistics.Win.ToolTipImage.[Default], "Encoder URL", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo11 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This is the Network Name used to identify the Encoder" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "PC.  This can be a" &
    " DNS Name, IP Address or host pc name." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This name is used to form connections to " &
    "the Encoder PC for remote operations and more.", Infragistics.Win.ToolTipImage.[Default], "Network Name", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo14 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], "Broadcast Port", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo10 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], "Broadcast URL", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo15 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], "Broadcast Port", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo16 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], "Broadcast URL", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This is the Network Name used to identify the Encoder" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "PC.  This can be a" &
    " DNS Name, IP Address or host pc name." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This name is used to form connections to " &
    "the Encoder PC for remote operations and more.", Infragistics.Win.ToolTipImage.[Default], "Network Name", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraToolTipInfo12 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("If this encoder not online by this time " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "before the meeting, an ale" &
    "rt will be sent.", Infragistics.Win.ToolTipImage.[Default], "Support Alert", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo13 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("If this encoder not online by this time " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "before the meeting, an ale" &
    "rt will be sent.", Infragistics.Win.ToolTipImage.[Default], "Support Alert", Infragistics.Win.DefaultableBoolean.[Default])
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem9 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem10 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem11 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem12 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem13 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim UltraToolTipInfo17 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("If this encoder not online by this time " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "before the meeting, an ale" &
    "rt will be sent.", Infragistics.Win.ToolTipImage.[Default], "Support Alert", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo18 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("If this encoder not online by this time " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "before the meeting, an ale" &
    "rt will be sent.", Infragistics.Win.ToolTipImage.[Default], "Support Alert", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Infragistics_Win_UltraWinGrid_UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("MediaRouting", -1)
        Dim Infragistics_Win_UltraWinGrid_UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MediaRoutingID")
        Dim Infragistics_Win_UltraWinGrid_UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MediaEncoderID")
        Dim Infragistics_Win_UltraWinGrid_UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MediaServerTypeID")
        Dim Infragistics_Win_UltraWinGrid_UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrioritySort", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim Infragistics_Win_UltraWinGrid_UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Subnet")
        Dim Infragistics_Win_UltraWinGrid_UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Mask")
        Dim Infragistics_Win_UltraWinGrid_UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MediaURL")
        Dim Infragistics_Win_UltraWinGrid_UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DestinationEncoderID")
        Dim Infragistics_Win_UltraWinGrid_UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AutoDetected")
        Dim Infragistics_Win_UltraWinGrid_UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Inactive")
        Dim Infragistics_Win_UltraWinGrid_UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Destination", 0, 213631748)
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(213631748)
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo19 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], "Stream Replicator & Media Routing", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo20 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], "Stream Replicator & Media Routing", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo21 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], "Stream Replicator & Media Routing", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("If this encoder not online by this time " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "before the meeting, an ale" &
    "rt will be sent.", Infragistics.Win.ToolTipImage.[Default], "Support Alert", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Main Menu")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Standard")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim PopupMenuTool11 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim Appearance1Visual1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMediaEncoder))
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.pgeG2Settings = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.cboAudioGain = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rdoAudioLevelOn = New System.Windows.Forms.RadioButton()
        Me.rdoAudioLevelOff = New System.Windows.Forms.RadioButton()
        Me.lblAudioGain = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblAudioLevelling = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label1 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboEncoderPreset = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label6 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboVideoDevice = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.cboAudioDevice = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label7 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pgeG1Settings = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.txtEncoderURL = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblEncoderURL = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblNetworkName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtBroadcastPort = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.lblBroadcastURL = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblBroadcastPort = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtBroadcastURL = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.txtNetworkName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.pgeBasicSettings = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.tabBasicSettings = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.pnlCommonSettings = New System.Windows.Forms.Panel()
        Me.txtLocalIP = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.txtPublicIP = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label9 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label8 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboSupportAlert = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblSupportAlert = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pgeSecurityAndRouting = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.txtChannelName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chk24x7 = New MinuteTraq.GarnoDor.Controls.CheckBox()
        Me.pnlRouting = New MinuteTraq.GarnoDor.Controls.Panel()
        Me.gridMediaRouting = New MinuteTraq.GarnoDor.Controls.Grid()
        Me.dsMain = New M2Common.DB()
        Me.lblWorkItemDescriptions = New MinuteTraq.GarnoDor.Controls.Label()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label2 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pnlSecurityStream = New System.Windows.Forms.Panel()
        Me.Label12 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label13 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.rdoNoLiveStream = New System.Windows.Forms.RadioButton()
        Me.lblSecurity5 = New Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel()
        Me.rdoAvailablePrivate = New System.Windows.Forms.RadioButton()
        Me.lblSecurity4 = New Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel()
        Me.rdoAvailablePublic = New System.Windows.Forms.RadioButton()
        Me.lblSecurity3 = New Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel()
        Me.chkUsageVault = New MinuteTraq.GarnoDor.Controls.CheckBox()
        Me.chkUsageReplicator = New MinuteTraq.GarnoDor.Controls.CheckBox()
        Me.pnlSecurityPublish = New System.Windows.Forms.Panel()
        Me.rdoSecurityPublic = New System.Windows.Forms.RadioButton()
        Me.Label10 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label11 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.rdoSecurityPrivate = New System.Windows.Forms.RadioButton()
        Me.lblSecurity2 = New Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel()
        Me.lblSecurity1 = New Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel()
        Me.chkUsageEncoder = New MinuteTraq.GarnoDor.Controls.CheckBox()
        Me.Label3 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblMediaEncoderName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.cmdNext = New Infragistics.Win.Misc.UltraButton()
        Me.chkInactive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.txtMediaEncoderName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.frmMediaEncoder_Fill_Panel = New System.Windows.Forms.Panel()
        Me.tabForm = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Label4 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label5 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        Me._frmMediaEncoder_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmMediaEncoder_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmMediaEncoder_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmMediaEncoder_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tipMain = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.RefreshG3DDevicesButton = New System.Windows.Forms.Button()
        Me.pgeG2Settings.SuspendLayout()
        CType(Me.cboAudioGain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.cboEncoderPreset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboVideoDevice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAudioDevice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeG1Settings.SuspendLayout()
        CType(Me.txtEncoderURL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBroadcastPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBroadcastURL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetworkName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeBasicSettings.SuspendLayout()
        CType(Me.tabBasicSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBasicSettings.SuspendLayout()
        Me.pnlCommonSettings.SuspendLayout()
        CType(Me.txtLocalIP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPublicIP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSupportAlert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeSecurityAndRouting.SuspendLayout()
        CType(Me.txtChannelName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk24x7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRouting.SuspendLayout()
        CType(Me.gridMediaRouting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSecurityStream.SuspendLayout()
        CType(Me.chkUsageVault, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUsageReplicator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSecurityPublish.SuspendLayout()
        CType(Me.chkUsageEncoder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInactive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMediaEncoderName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmMediaEncoder_Fill_Panel.SuspendLayout()
        CType(Me.tabForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabForm.SuspendLayout()
        Me.SuspendLayout()
        '
        'pgeG2Settings
        '
        Me.pgeG2Settings.Controls.Add(Me.RefreshG3DDevicesButton)
        Me.pgeG2Settings.Controls.Add(Me.cboAudioGain)
        Me.pgeG2Settings.Controls.Add(Me.Panel1)
        Me.pgeG2Settings.Controls.Add(Me.lblAudioGain)
        Me.pgeG2Settings.Controls.Add(Me.lblAudioLevelling)
        Me.pgeG2Settings.Controls.Add(Me.Label1)
        Me.pgeG2Settings.Controls.Add(Me.cboEncoderPreset)
        Me.pgeG2Settings.Controls.Add(Me.Label6)
        Me.pgeG2Settings.Controls.Add(Me.cboVideoDevice)
        Me.pgeG2Settings.Controls.Add(Me.cboAudioDevice)
        Me.pgeG2Settings.Controls.Add(Me.Label7)
        Me.pgeG2Settings.Location = New System.Drawing.Point(0, 0)
        Me.pgeG2Settings.Name = "pgeG2Settings"
        Me.pgeG2Settings.Size = New System.Drawing.Size(712, 334)
        '
        'cboAudioGain
        '
        Me.cboAudioGain.LimitToList = False
        Me.cboAudioGain.Location = New System.Drawing.Point(117, 123)
        Me.cboAudioGain.Name = "cboAudioGain"
        Me.cboAudioGain.SelectedValue = Nothing
        Me.cboAudioGain.Size = New System.Drawing.Size(103, 21)
        Me.cboAudioGain.TabIndex = 9
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rdoAudioLevelOn)
        Me.Panel1.Controls.Add(Me.rdoAudioLevelOff)
        Me.Panel1.Location = New System.Drawing.Point(117, 90)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(110, 22)
        Me.Panel1.TabIndex = 8
        '
        'rdoAudioLevelOn
        '
        Me.rdoAudioLevelOn.AutoSize = True
        Me.rdoAudioLevelOn.Dock = System.Windows.Forms.DockStyle.Right
        Me.rdoAudioLevelOn.Location = New System.Drawing.Point(71, 0)
        Me.rdoAudioLevelOn.Name = "rdoAudioLevelOn"
        Me.rdoAudioLevelOn.Size = New System.Drawing.Size(39, 22)
        Me.rdoAudioLevelOn.TabIndex = 8
        Me.rdoAudioLevelOn.TabStop = True
        Me.rdoAudioLevelOn.Text = "On"
        Me.rdoAudioLevelOn.UseVisualStyleBackColor = True
        '
        'rdoAudioLevelOff
        '
        Me.rdoAudioLevelOff.AutoSize = True
        Me.rdoAudioLevelOff.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoAudioLevelOff.Location = New System.Drawing.Point(0, 0)
        Me.rdoAudioLevelOff.Name = "rdoAudioLevelOff"
        Me.rdoAudioLevelOff.Size = New System.Drawing.Size(39, 22)
        Me.rdoAudioLevelOff.TabIndex = 7
        Me.rdoAudioLevelOff.TabStop = True
        Me.rdoAudioLevelOff.Text = "Off"
        Me.rdoAudioLevelOff.UseVisualStyleBackColor = True
        '
        'lblAudioGain
        '
        Me.lblAudioGain.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAudioGain.Location = New System.Drawing.Point(11, 127)
        Me.lblAudioGain.Name = "lblAudioGain"
        Me.lblAudioGain.Size = New System.Drawing.Size(100, 16)
        Me.lblAudioGain.TabIndex = 6
        Me.lblAudioGain.Text = "Audio Gain"
        '
        'lblAudioLevelling
        '
        Me.lblAudioLevelling.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAudioLevelling.Location = New System.Drawing.Point(11, 96)
        Me.lblAudioLevelling.Name = "lblAudioLevelling"
        Me.lblAudioLevelling.Size = New System.Drawing.Size(100, 16)
        Me.lblAudioLevelling.TabIndex = 5
        Me.lblAudioLevelling.Text = "Audio Levelling"
        '
        'Label1
        '
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(11, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Encoder Preset"
        UltraToolTipInfo1.ToolTipText = "Determines the settings that this encoder will use when recording and streaming " &
    "media. "
        UltraToolTipInfo1.ToolTipTitle = "Support Alert"
        Me.tipMain.SetUltraToolTip(Me.Label1, UltraToolTipInfo1)
        '
        'cboEncoderPreset
        '
        Me.cboEncoderPreset.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        ValueListItem1.DataValue = 10
        ValueListItem1.DisplayText = "Standard"
        ValueListItem2.DataValue = 30
        ValueListItem2.DisplayText = "Audio Only"
        Me.cboEncoderPreset.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2})
        Me.cboEncoderPreset.Location = New System.Drawing.Point(115, 5)
        Me.cboEncoderPreset.Name = "cboEncoderPreset"
        Me.cboEncoderPreset.NotInListMessage = ""
        Me.cboEncoderPreset.SelectedValue = Nothing
        Me.cboEncoderPreset.Size = New System.Drawing.Size(216, 21)
        Me.cboEncoderPreset.TabIndex = 0
        Me.cboEncoderPreset.TreatZeroIndexAsEmpty = True
        UltraToolTipInfo2.ToolTipText = "Determines the settings that this encoder will use when recording and streaming " &
    "media. "
        UltraToolTipInfo2.ToolTipTitle = "Support Alert"
        Me.tipMain.SetUltraToolTip(Me.cboEncoderPreset, UltraToolTipInfo2)
        '
        'Label6
        '
        Me.Label6.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(11, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 16)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Video Device"
        '
        'cboVideoDevice
        '
        Me.cboVideoDevice.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboVideoDevice.LimitToList = False
        Me.cboVideoDevice.Location = New System.Drawing.Point(115, 32)
        Me.cboVideoDevice.Name = "cboVideoDevice"
        Me.cboVideoDevice.NotInListMessage = ""
        Me.cboVideoDevice.NullText = "(default)"
        Me.cboVideoDevice.SelectedValue = Nothing
        Me.cboVideoDevice.Size = New System.Drawing.Size(216, 21)
        Me.cboVideoDevice.TabIndex = 1
        Me.cboVideoDevice.TreatZeroIndexAsEmpty = True
        UltraToolTipInfo3.ToolTipText = "Name of the video device on the encoder. You only need to put part of the name."
        UltraToolTipInfo3.ToolTipTitle = "Video Device"
        Me.tipMain.SetUltraToolTip(Me.cboVideoDevice, UltraToolTipInfo3)
        '
        'cboAudioDevice
        '
        Me.cboAudioDevice.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        ValueListItem4.DataValue = 10
        ValueListItem4.DisplayText = "Standard"
        ValueListItem5.DataValue = 20
        ValueListItem5.DisplayText = "High Definition"
        ValueListItem6.DataValue = 30
        ValueListItem6.DisplayText = "Audio Only"
        Me.cboAudioDevice.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem4, ValueListItem5, ValueListItem6})
        Me.cboAudioDevice.LimitToList = False
        Me.cboAudioDevice.Location = New System.Drawing.Point(115, 59)
        Me.cboAudioDevice.Name = "cboAudioDevice"
        Me.cboAudioDevice.NotInListMessage = ""
        Me.cboAudioDevice.NullText = "(default)"
        Me.cboAudioDevice.SelectedValue = Nothing
        Me.cboAudioDevice.Size = New System.Drawing.Size(216, 21)
        Me.cboAudioDevice.TabIndex = 2
        Me.cboAudioDevice.TreatZeroIndexAsEmpty = True
        UltraToolTipInfo7.ToolTipText = "Name of the audio device on the encoder. You only need to put part of the name."
        UltraToolTipInfo7.ToolTipTitle = "Audio Device"
        Me.tipMain.SetUltraToolTip(Me.cboAudioDevice, UltraToolTipInfo7)
        '
        'Label7
        '
        Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(11, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 16)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Audio Device"
        '
        'pgeG1Settings
        '
        Me.pgeG1Settings.Controls.Add(Me.txtEncoderURL)
        Me.pgeG1Settings.Controls.Add(Me.lblEncoderURL)
        Me.pgeG1Settings.Controls.Add(Me.lblNetworkName)
        Me.pgeG1Settings.Controls.Add(Me.txtBroadcastPort)
        Me.pgeG1Settings.Controls.Add(Me.lblBroadcastURL)
        Me.pgeG1Settings.Controls.Add(Me.lblBroadcastPort)
        Me.pgeG1Settings.Controls.Add(Me.txtBroadcastURL)
        Me.pgeG1Settings.Controls.Add(Me.txtNetworkName)
        Me.pgeG1Settings.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeG1Settings.Name = "pgeG1Settings"
        Me.pgeG1Settings.Size = New System.Drawing.Size(712, 334)
        '
        'txtEncoderURL
        '
        Me.txtEncoderURL.Location = New System.Drawing.Point(112, 92)
        Me.txtEncoderURL.MaxLength = 1000
        Me.txtEncoderURL.Name = "txtEncoderURL"
        Me.txtEncoderURL.Size = New System.Drawing.Size(216, 21)
        Me.txtEncoderURL.TabIndex = 7
        UltraToolTipInfo8.ToolTipText = "This is the URL of the Encoder PC. This field is " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "used for diag" &
    "nostic purposes to help ensure that" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the encoder is running in time to record the me" &
    "eting."
        UltraToolTipInfo8.ToolTipTitle = "Encoder URL"
        Me.tipMain.SetUltraToolTip(Me.txtEncoderURL, UltraToolTipInfo8)
        '
        'lblEncoderURL
        '
        Me.lblEncoderURL.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEncoderURL.Location = New System.Drawing.Point(11, 96)
        Me.lblEncoderURL.Name = "lblEncoderURL"
        Me.lblEncoderURL.Size = New System.Drawing.Size(100, 16)
        Me.lblEncoderURL.TabIndex = 6
        Me.lblEncoderURL.Text = "Encoder URL"
        UltraToolTipInfo9.ToolTipText = "This is the URL of the Encoder PC. This field " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "is used for diagnos" &
    "tic purposes to help ensure" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "that the encoder is running in time to record the " &
    "meeting."
        UltraToolTipInfo9.ToolTipTitle = "Encoder URL"
        Me.tipMain.SetUltraToolTip(Me.lblEncoderURL, UltraToolTipInfo9)
        '
        'lblNetworkName
        '
        Me.lblNetworkName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblNetworkName.Location = New System.Drawing.Point(11, 12)
        Me.lblNetworkName.Name = "lblNetworkName"
        Me.lblNetworkName.Size = New System.Drawing.Size(100, 16)
        Me.lblNetworkName.TabIndex = 0
        Me.lblNetworkName.Text = "Network Name"
        UltraToolTipInfo11.ToolTipText = "This is the Network Name used to identify the Encoder" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "PC.  This can be a" &
    " DNS Name, IP Address or host pc name." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This name is used to form connections to " &
    "the Encoder PC for remote operations and more."
        UltraToolTipInfo11.ToolTipTitle = "Network Name"
        Me.tipMain.SetUltraToolTip(Me.lblNetworkName, UltraToolTipInfo11)
        '
        'txtBroadcastPort
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.txtBroadcastPort.Appearance = Appearance1
        Me.txtBroadcastPort.Location = New System.Drawing.Point(112, 35)
        Me.txtBroadcastPort.MaxLength = 5
        Me.txtBroadcastPort.MaxValue = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtBroadcastPort.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtBroadcastPort.Name = "txtBroadcastPort"
        Me.txtBroadcastPort.Size = New System.Drawing.Size(92, 21)
        Me.txtBroadcastPort.SpinIncrementValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtBroadcastPort.TabIndex = 3
        UltraToolTipInfo14.ToolTipTitle = "Broadcast Port"
        Me.tipMain.SetUltraToolTip(Me.txtBroadcastPort, UltraToolTipInfo14)
        '
        'lblBroadcastURL
        '
        Me.lblBroadcastURL.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblBroadcastURL.Location = New System.Drawing.Point(11, 67)
        Me.lblBroadcastURL.Name = "lblBroadcastURL"
        Me.lblBroadcastURL.Size = New System.Drawing.Size(100, 16)
        Me.lblBroadcastURL.TabIndex = 4
        Me.lblBroadcastURL.Text = "Broadcast URL"
        UltraToolTipInfo10.ToolTipTitle = "Broadcast URL"
        Me.tipMain.SetUltraToolTip(Me.lblBroadcastURL, UltraToolTipInfo10)
        '
        'lblBroadcastPort
        '
        Me.lblBroadcastPort.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblBroadcastPort.Location = New System.Drawing.Point(11, 39)
        Me.lblBroadcastPort.Name = "lblBroadcastPort"
        Me.lblBroadcastPort.Size = New System.Drawing.Size(100, 16)
        Me.lblBroadcastPort.TabIndex = 2
        Me.lblBroadcastPort.Text = "Broadcast Port"
        UltraToolTipInfo15.ToolTipTitle = "Broadcast Port"
        Me.tipMain.SetUltraToolTip(Me.lblBroadcastPort, UltraToolTipInfo15)
        '
        'txtBroadcastURL
        '
        Me.txtBroadcastURL.Location = New System.Drawing.Point(112, 63)
        Me.txtBroadcastURL.MaxLength = 1000
        Me.txtBroadcastURL.Name = "txtBroadcastURL"
        Me.txtBroadcastURL.Size = New System.Drawing.Size(216, 21)
        Me.txtBroadcastURL.TabIndex = 5
        UltraToolTipInfo16.ToolTipTitle = "Broadcast URL"
        Me.tipMain.SetUltraToolTip(Me.txtBroadcastURL, UltraToolTipInfo16)
        '
        'txtNetworkName
        '
        Me.txtNetworkName.Location = New System.Drawing.Point(112, 8)
        Me.txtNetworkName.MaxLength = 100
        Me.txtNetworkName.Name = "txtNetworkName"
        Me.txtNetworkName.RequiredField = True
        Me.txtNetworkName.Size = New System.Drawing.Size(216, 21)
        Me.txtNetworkName.TabIndex = 1
        UltraToolTipInfo4.ToolTipText = "This is the Network Name used to identify the Encoder" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "PC.  This can be a" &
    " DNS Name, IP Address or host pc name." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This name is used to form connections to " &
    "the Encoder PC for remote operations and more."
        UltraToolTipInfo4.ToolTipTitle = "Network Name"
        Me.tipMain.SetUltraToolTip(Me.txtNetworkName, UltraToolTipInfo4)
        '
        'pgeBasicSettings
        '
        Me.pgeBasicSettings.Controls.Add(Me.tabBasicSettings)
        Me.pgeBasicSettings.Controls.Add(Me.pnlCommonSettings)
        Me.pgeBasicSettings.Location = New System.Drawing.Point(1, 23)
        Me.pgeBasicSettings.Name = "pgeBasicSettings"
        Me.pgeBasicSettings.Size = New System.Drawing.Size(712, 425)
        '
        'tabBasicSettings
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.tabBasicSettings.Appearance = Appearance2
        Me.tabBasicSettings.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.tabBasicSettings.Controls.Add(Me.pgeG2Settings)
        Me.tabBasicSettings.Controls.Add(Me.pgeG1Settings)
        Me.tabBasicSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabBasicSettings.Location = New System.Drawing.Point(0, 91)
        Me.tabBasicSettings.Name = "tabBasicSettings"
        Me.tabBasicSettings.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.tabBasicSettings.Size = New System.Drawing.Size(712, 334)
        Me.tabBasicSettings.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2003
        Me.tabBasicSettings.TabIndex = 3
        UltraTab1.TabPage = Me.pgeG2Settings
        UltraTab1.Text = "tab1"
        UltraTab2.TabPage = Me.pgeG1Settings
        UltraTab2.Text = "tab2"
        Me.tabBasicSettings.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(712, 334)
        '
        'pnlCommonSettings
        '
        Me.pnlCommonSettings.BackColor = System.Drawing.Color.Transparent
        Me.pnlCommonSettings.Controls.Add(Me.txtLocalIP)
        Me.pnlCommonSettings.Controls.Add(Me.txtPublicIP)
        Me.pnlCommonSettings.Controls.Add(Me.Label9)
        Me.pnlCommonSettings.Controls.Add(Me.Label8)
        Me.pnlCommonSettings.Controls.Add(Me.cboSupportAlert)
        Me.pnlCommonSettings.Controls.Add(Me.lblSupportAlert)
        Me.pnlCommonSettings.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCommonSettings.Location = New System.Drawing.Point(0, 0)
        Me.pnlCommonSettings.Name = "pnlCommonSettings"
        Me.pnlCommonSettings.Size = New System.Drawing.Size(712, 91)
        Me.pnlCommonSettings.TabIndex = 124
        '
        'txtLocalIP
        '
        Me.txtLocalIP.CharacterCasing = MinuteTraq.GarnoDor.Controls.CharacterCasing.Proper
        Me.txtLocalIP.Location = New System.Drawing.Point(115, 36)
        Me.txtLocalIP.MaxLength = 50
        Me.txtLocalIP.Name = "txtLocalIP"
        Me.txtLocalIP.ReadOnly = True
        Me.txtLocalIP.RequiredField = True
        Me.txtLocalIP.Size = New System.Drawing.Size(216, 21)
        Me.txtLocalIP.TabIndex = 1
        '
        'txtPublicIP
        '
        Me.txtPublicIP.CharacterCasing = MinuteTraq.GarnoDor.Controls.CharacterCasing.Proper
        Me.txtPublicIP.Location = New System.Drawing.Point(115, 9)
        Me.txtPublicIP.MaxLength = 50
        Me.txtPublicIP.Name = "txtPublicIP"
        Me.txtPublicIP.ReadOnly = True
        Me.txtPublicIP.RequiredField = True
        Me.txtPublicIP.Size = New System.Drawing.Size(216, 21)
        Me.txtPublicIP.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(9, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 16)
        Me.Label9.TabIndex = 128
        Me.Label9.Text = "Local IP"
        UltraToolTipInfo12.ToolTipText = "If this encoder not online by this time " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "before the meeting, an ale" &
    "rt will be sent."
        UltraToolTipInfo12.ToolTipTitle = "Support Alert"
        Me.tipMain.SetUltraToolTip(Me.Label9, UltraToolTipInfo12)
        '
        'Label8
        '
        Me.Label8.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(11, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 16)
        Me.Label8.TabIndex = 126
        Me.Label8.Text = "Public IP"
        UltraToolTipInfo13.ToolTipText = "If this encoder not online by this time " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "before the meeting, an ale" &
    "rt will be sent."
        UltraToolTipInfo13.ToolTipTitle = "Support Alert"
        Me.tipMain.SetUltraToolTip(Me.Label8, UltraToolTipInfo13)
        '
        'cboSupportAlert
        '
        Me.cboSupportAlert.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        ValueListItem7.DataValue = "No Alert"
        ValueListItem7.DisplayText = "No Alert"
        ValueListItem8.DataValue = "5"
        ValueListItem8.DisplayText = "5 Minutes Before the Meeting"
        ValueListItem9.DataValue = "10"
        ValueListItem9.DisplayText = "10 Minutes Before the Meeting"
        ValueListItem10.DataValue = "15"
        ValueListItem10.DisplayText = "15 Minutes Before the Meeting"
        ValueListItem11.DataValue = "30"
        ValueListItem11.DisplayText = "30 Minutes Before the Meeting"
        ValueListItem12.DataValue = "60"
        ValueListItem12.DisplayText = "1 Hour Before the Meeting"
        ValueListItem13.DataValue = "Always On"
        ValueListItem13.DisplayText = "Always On"
        Me.cboSupportAlert.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem7, ValueListItem8, ValueListItem9, ValueListItem10, ValueListItem11, ValueListItem12, ValueListItem13})
        Me.cboSupportAlert.Location = New System.Drawing.Point(115, 63)
        Me.cboSupportAlert.Name = "cboSupportAlert"
        Me.cboSupportAlert.NotInListMessage = ""
        Me.cboSupportAlert.SelectedValue = Nothing
        Me.cboSupportAlert.Size = New System.Drawing.Size(216, 21)
        Me.cboSupportAlert.TabIndex = 2
        Me.cboSupportAlert.TreatZeroIndexAsEmpty = True
        UltraToolTipInfo17.ToolTipText = "If this encoder not online by this time " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "before the meeting, an ale" &
    "rt will be sent."
        UltraToolTipInfo17.ToolTipTitle = "Support Alert"
        Me.tipMain.SetUltraToolTip(Me.cboSupportAlert, UltraToolTipInfo17)
        '
        'lblSupportAlert
        '
        Me.lblSupportAlert.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSupportAlert.Location = New System.Drawing.Point(11, 67)
        Me.lblSupportAlert.Name = "lblSupportAlert"
        Me.lblSupportAlert.Size = New System.Drawing.Size(100, 16)
        Me.lblSupportAlert.TabIndex = 124
        Me.lblSupportAlert.Text = "Support Alert"
        UltraToolTipInfo18.ToolTipText = "If this encoder not online by this time " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "before the meeting, an ale" &
    "rt will be sent."
        UltraToolTipInfo18.ToolTipTitle = "Support Alert"
        Me.tipMain.SetUltraToolTip(Me.lblSupportAlert, UltraToolTipInfo18)
        '
        'pgeSecurityAndRouting
        '
        Me.pgeSecurityAndRouting.Controls.Add(Me.txtChannelName)
        Me.pgeSecurityAndRouting.Controls.Add(Me.chk24x7)
        Me.pgeSecurityAndRouting.Controls.Add(Me.pnlRouting)
        Me.pgeSecurityAndRouting.Controls.Add(Me.pnlSecurityStream)
        Me.pgeSecurityAndRouting.Controls.Add(Me.chkUsageVault)
        Me.pgeSecurityAndRouting.Controls.Add(Me.chkUsageReplicator)
        Me.pgeSecurityAndRouting.Controls.Add(Me.pnlSecurityPublish)
        Me.pgeSecurityAndRouting.Controls.Add(Me.chkUsageEncoder)
        Me.pgeSecurityAndRouting.Controls.Add(Me.Label3)
        Me.pgeSecurityAndRouting.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeSecurityAndRouting.Name = "pgeSecurityAndRouting"
        Me.pgeSecurityAndRouting.Size = New System.Drawing.Size(712, 425)
        '
        'txtChannelName
        '
        Me.txtChannelName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChannelName.Location = New System.Drawing.Point(455, 11)
        Me.txtChannelName.Name = "txtChannelName"
        Me.txtChannelName.Size = New System.Drawing.Size(254, 21)
        Me.txtChannelName.TabIndex = 111
        Me.txtChannelName.Text = "Live 24/7 Stream"
        '
        'chk24x7
        '
        Me.chk24x7.BackColor = System.Drawing.Color.Transparent
        Me.chk24x7.BackColorInternal = System.Drawing.Color.Transparent
        Me.chk24x7.Location = New System.Drawing.Point(345, 11)
        Me.chk24x7.Name = "chk24x7"
        Me.chk24x7.Size = New System.Drawing.Size(112, 20)
        Me.chk24x7.TabIndex = 110
        Me.chk24x7.Text = "24/7 Live Stream"
        Me.chk24x7.Value = CType(False, Object)
        '
        'pnlRouting
        '
        Me.pnlRouting.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlRouting.BackColor = System.Drawing.Color.Transparent
        Me.pnlRouting.Controls.Add(Me.gridMediaRouting)
        Me.pnlRouting.Controls.Add(Me.lblWorkItemDescriptions)
        Me.pnlRouting.Controls.Add(Me.UltraLabel1)
        Me.pnlRouting.Controls.Add(Me.Label2)
        Me.pnlRouting.Location = New System.Drawing.Point(8, 207)
        Me.pnlRouting.Name = "pnlRouting"
        Me.pnlRouting.Size = New System.Drawing.Size(701, 216)
        Me.pnlRouting.TabIndex = 109
        '
        'gridMediaRouting
        '
        Me.gridMediaRouting.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridMediaRouting.DataSource = Me.dsMain.MediaRouting
        Appearance3.BackColor = System.Drawing.Color.White
        Me.gridMediaRouting.DisplayLayout.Appearance = Appearance3
        Me.gridMediaRouting.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Infragistics_Win_UltraWinGrid_UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Infragistics_Win_UltraWinGrid_UltraGridColumn1.Header.VisiblePosition = 0
        Infragistics_Win_UltraWinGrid_UltraGridColumn1.Hidden = True
        Infragistics_Win_UltraWinGrid_UltraGridColumn1.Width = 56
        Infragistics_Win_UltraWinGrid_UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Infragistics_Win_UltraWinGrid_UltraGridColumn2.Header.VisiblePosition = 1
        Infragistics_Win_UltraWinGrid_UltraGridColumn2.Hidden = True
        Infragistics_Win_UltraWinGrid_UltraGridColumn2.Width = 76
        Infragistics_Win_UltraWinGrid_UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Infragistics_Win_UltraWinGrid_UltraGridColumn3.Header.VisiblePosition = 2
        Infragistics_Win_UltraWinGrid_UltraGridColumn3.Hidden = True
        Infragistics_Win_UltraWinGrid_UltraGridColumn3.Width = 91
        Infragistics_Win_UltraWinGrid_UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Infragistics_Win_UltraWinGrid_UltraGridColumn4.Header.Caption = "Priority"
        Infragistics_Win_UltraWinGrid_UltraGridColumn4.Header.ToolTipText = "Priority (Sort order in which to evaluate routing)"
        Infragistics_Win_UltraWinGrid_UltraGridColumn4.Header.VisiblePosition = 3
        Infragistics_Win_UltraWinGrid_UltraGridColumn4.MaxWidth = 60
        Infragistics_Win_UltraWinGrid_UltraGridColumn4.MinWidth = 60
        Infragistics_Win_UltraWinGrid_UltraGridColumn4.Width = 60
        Infragistics_Win_UltraWinGrid_UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Infragistics_Win_UltraWinGrid_UltraGridColumn5.Header.ToolTipText = "Subnet IP Address to Route (203.0.113.0)"
        Infragistics_Win_UltraWinGrid_UltraGridColumn5.Header.VisiblePosition = 4
        Infragistics_Win_UltraWinGrid_UltraGridColumn5.MaxWidth = 100
        Infragistics_Win_UltraWinGrid_UltraGridColumn5.MinWidth = 100
        Infragistics_Win_UltraWinGrid_UltraGridColumn5.Width = 100
        Infragistics_Win_UltraWinGrid_UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Infragistics_Win_UltraWinGrid_UltraGridColumn6.Header.ToolTipText = "Subnet Mask or CIDR (255.255.255.0 or 24)"
        Infragistics_Win_UltraWinGrid_UltraGridColumn6.Header.VisiblePosition = 5
        Infragistics_Win_UltraWinGrid_UltraGridColumn6.MaxWidth = 100
        Infragistics_Win_UltraWinGrid_UltraGridColumn6.MinWidth = 100
        Infragistics_Win_UltraWinGrid_UltraGridColumn6.Width = 100
        Infragistics_Win_UltraWinGrid_UltraGridColumn7.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Infragistics_Win_UltraWinGrid_UltraGridColumn7.Header.Caption = "Replicator URL"
        Infragistics_Win_UltraWinGrid_UltraGridColumn7.Header.VisiblePosition = 6
        Infragistics_Win_UltraWinGrid_UltraGridColumn7.Hidden = True
        Infragistics_Win_UltraWinGrid_UltraGridColumn7.Width = 124
        Infragistics_Win_UltraWinGrid_UltraGridColumn8.Header.VisiblePosition = 8
        Infragistics_Win_UltraWinGrid_UltraGridColumn8.Hidden = True
        Infragistics_Win_UltraWinGrid_UltraGridColumn8.Width = 98
        Infragistics_Win_UltraWinGrid_UltraGridColumn9.Header.VisiblePosition = 9
        Infragistics_Win_UltraWinGrid_UltraGridColumn9.Hidden = True
        Infragistics_Win_UltraWinGrid_UltraGridColumn9.Width = 52
        Infragistics_Win_UltraWinGrid_UltraGridColumn10.DefaultCellValue = "False"
        Infragistics_Win_UltraWinGrid_UltraGridColumn10.Header.VisiblePosition = 10
        Infragistics_Win_UltraWinGrid_UltraGridColumn10.MaxWidth = 70
        Infragistics_Win_UltraWinGrid_UltraGridColumn10.MinWidth = 70
        Infragistics_Win_UltraWinGrid_UltraGridColumn10.Nullable = Infragistics.Win.UltraWinGrid.Nullable.[Nothing]
        Infragistics_Win_UltraWinGrid_UltraGridColumn10.Width = 70
        Infragistics_Win_UltraWinGrid_UltraGridColumn11.Header.ToolTipText = Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "URL to Direct this Traffic To (mms://server/Live_PubPoint)"
        Infragistics_Win_UltraWinGrid_UltraGridColumn11.Header.VisiblePosition = 7
        Infragistics_Win_UltraWinGrid_UltraGridColumn11.Width = 304
        Infragistics_Win_UltraWinGrid_UltraGridBand1.Columns.AddRange(New Object() {Infragistics_Win_UltraWinGrid_UltraGridColumn1, Infragistics_Win_UltraWinGrid_UltraGridColumn2, Infragistics_Win_UltraWinGrid_UltraGridColumn3, Infragistics_Win_UltraWinGrid_UltraGridColumn4, Infragistics_Win_UltraWinGrid_UltraGridColumn5, Infragistics_Win_UltraWinGrid_UltraGridColumn6, Infragistics_Win_UltraWinGrid_UltraGridColumn7, Infragistics_Win_UltraWinGrid_UltraGridColumn8, Infragistics_Win_UltraWinGrid_UltraGridColumn9, Infragistics_Win_UltraWinGrid_UltraGridColumn10, Infragistics_Win_UltraWinGrid_UltraGridColumn11})
        Infragistics_Win_UltraWinGrid_UltraGridBand1.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
        Infragistics_Win_UltraWinGrid_UltraGridBand1.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Infragistics_Win_UltraWinGrid_UltraGridBand1.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridMediaRouting.DisplayLayout.BandsSerializer.Add(Infragistics_Win_UltraWinGrid_UltraGridBand1)
        Me.gridMediaRouting.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
        Me.gridMediaRouting.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridMediaRouting.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridMediaRouting.DisplayLayout.Override.CellAppearance = Appearance11
        Me.gridMediaRouting.DisplayLayout.Override.CellPadding = 0
        Appearance12.BackColor = System.Drawing.Color.MistyRose
        Me.gridMediaRouting.DisplayLayout.Override.DataErrorCellAppearance = Appearance12
        Appearance13.BackColor = System.Drawing.Color.Salmon
        Me.gridMediaRouting.DisplayLayout.Override.DataErrorRowAppearance = Appearance13
        Me.gridMediaRouting.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.[Select]
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridMediaRouting.DisplayLayout.Override.RowAppearance = Appearance14
        Me.gridMediaRouting.DisplayLayout.Override.RowSelectorWidth = 15
        Me.gridMediaRouting.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridMediaRouting.DisplayLayout.Override.SupportDataErrorInfo = Infragistics.Win.UltraWinGrid.SupportDataErrorInfo.RowsAndCells
        Appearance15.BackColor = System.Drawing.Color.White
        Me.gridMediaRouting.DisplayLayout.Override.TemplateAddRowAppearance = Appearance15
        Appearance16.BackColor = System.Drawing.Color.White
        Me.gridMediaRouting.DisplayLayout.Override.TemplateAddRowCellAppearance = Appearance16
        Me.gridMediaRouting.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridMediaRouting.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridMediaRouting.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        ValueList1.Key = "Replicators"
        ValueList1.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.gridMediaRouting.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList1})
        Me.gridMediaRouting.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridMediaRouting.EditModeOnEnter = True
        Me.gridMediaRouting.ExcelArrowNavigation = True
        Me.gridMediaRouting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridMediaRouting.Location = New System.Drawing.Point(13, 22)
        Me.gridMediaRouting.Name = "gridMediaRouting"
        Me.gridMediaRouting.Size = New System.Drawing.Size(668, 151)
        Me.gridMediaRouting.TabIndex = 3
        '
        'dsMain
        '
        Me.dsMain.DataSetName = "DB_1_0"
        Me.dsMain.EnforceConstraints = False
        Me.dsMain.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lblWorkItemDescriptions
        '
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.lblWorkItemDescriptions.Appearance = Appearance4
        Me.lblWorkItemDescriptions.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblWorkItemDescriptions.Location = New System.Drawing.Point(3, 3)
        Me.lblWorkItemDescriptions.Name = "lblWorkItemDescriptions"
        Me.lblWorkItemDescriptions.Size = New System.Drawing.Size(186, 22)
        Me.lblWorkItemDescriptions.TabIndex = 3
        Me.lblWorkItemDescriptions.Text = "Stream Replicator && Media Routing"
        UltraToolTipInfo19.ToolTipTitle = "Stream Replicator & Media Routing"
        Me.tipMain.SetUltraToolTip(Me.lblWorkItemDescriptions, UltraToolTipInfo19)
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.UltraLabel1.Appearance = Appearance5
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(3, 179)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(454, 39)
        Me.UltraLabel1.TabIndex = 20
        Me.UltraLabel1.Text = "Example: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "       1            203.0.113.24         " &
    "255.255.255.248        mms://Replicator/Live_Encoder1"
        '
        'Label2
        '
        Me.Label2.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(188, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(373, 1)
        Me.Label2.TabIndex = 18
        '
        'pnlSecurityStream
        '
        Me.pnlSecurityStream.BackColor = System.Drawing.Color.Transparent
        Me.pnlSecurityStream.Controls.Add(Me.Label12)
        Me.pnlSecurityStream.Controls.Add(Me.Label13)
        Me.pnlSecurityStream.Controls.Add(Me.rdoNoLiveStream)
        Me.pnlSecurityStream.Controls.Add(Me.lblSecurity5)
        Me.pnlSecurityStream.Controls.Add(Me.rdoAvailablePrivate)
        Me.pnlSecurityStream.Controls.Add(Me.lblSecurity4)
        Me.pnlSecurityStream.Controls.Add(Me.rdoAvailablePublic)
        Me.pnlSecurityStream.Controls.Add(Me.lblSecurity3)
        Me.pnlSecurityStream.Location = New System.Drawing.Point(8, 111)
        Me.pnlSecurityStream.Name = "pnlSecurityStream"
        Me.pnlSecurityStream.Size = New System.Drawing.Size(564, 88)
        Me.pnlSecurityStream.TabIndex = 11
        '
        'Label12
        '
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.Label12.Appearance = Appearance6
        Me.Label12.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(3, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 12)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Live Stream"
        UltraToolTipInfo20.ToolTipTitle = "Stream Replicator & Media Routing"
        Me.tipMain.SetUltraToolTip(Me.Label12, UltraToolTipInfo20)
        '
        'Label13
        '
        Me.Label13.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(44, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(520, 1)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "0"
        '
        'rdoNoLiveStream
        '
        Me.rdoNoLiveStream.AutoSize = True
        Me.rdoNoLiveStream.Location = New System.Drawing.Point(11, 69)
        Me.rdoNoLiveStream.Name = "rdoNoLiveStream"
        Me.rdoNoLiveStream.Size = New System.Drawing.Size(14, 13)
        Me.rdoNoLiveStream.TabIndex = 2
        Me.rdoNoLiveStream.UseVisualStyleBackColor = True
        '
        'lblSecurity5
        '
        Me.lblSecurity5.Location = New System.Drawing.Point(29, 69)
        Me.lblSecurity5.Name = "lblSecurity5"
        Me.lblSecurity5.Size = New System.Drawing.Size(440, 21)
        Me.lblSecurity5.TabIndex = 15
        Me.lblSecurity5.TabStop = True
        Me.lblSecurity5.Value = "Disabled: No Live Stream. <b>Internal Staff</b> can view the Media once it has be" &
    "en uploaded."
        '
        'rdoAvailablePrivate
        '
        Me.rdoAvailablePrivate.AutoSize = True
        Me.rdoAvailablePrivate.Location = New System.Drawing.Point(11, 45)
        Me.rdoAvailablePrivate.Name = "rdoAvailablePrivate"
        Me.rdoAvailablePrivate.Size = New System.Drawing.Size(14, 13)
        Me.rdoAvailablePrivate.TabIndex = 1
        Me.rdoAvailablePrivate.UseVisualStyleBackColor = True
        '
        'lblSecurity4
        '
        Me.lblSecurity4.Location = New System.Drawing.Point(29, 47)
        Me.lblSecurity4.Name = "lblSecurity4"
        Me.lblSecurity4.Size = New System.Drawing.Size(391, 18)
        Me.lblSecurity4.TabIndex = 13
        Me.lblSecurity4.TabStop = True
        Me.lblSecurity4.Value = "Internal: Available to <b>Internal Staff</b> on your <u><i>internal</i></u> netwo" &
    "rk only."
        '
        'rdoAvailablePublic
        '
        Me.rdoAvailablePublic.AutoSize = True
        Me.rdoAvailablePublic.Checked = True
        Me.rdoAvailablePublic.Location = New System.Drawing.Point(11, 21)
        Me.rdoAvailablePublic.Name = "rdoAvailablePublic"
        Me.rdoAvailablePublic.Size = New System.Drawing.Size(14, 13)
        Me.rdoAvailablePublic.TabIndex = 0
        Me.rdoAvailablePublic.TabStop = True
        Me.rdoAvailablePublic.UseVisualStyleBackColor = True
        '
        'lblSecurity3
        '
        Me.lblSecurity3.Location = New System.Drawing.Point(29, 23)
        Me.lblSecurity3.Name = "lblSecurity3"
        Me.lblSecurity3.Size = New System.Drawing.Size(361, 18)
        Me.lblSecurity3.TabIndex = 11
        Me.lblSecurity3.TabStop = True
        Me.lblSecurity3.Value = "Global: Available to <b>Internal Staff</b> on <u><i>any</i></u> network."
        '
        'chkUsageVault
        '
        Me.chkUsageVault.BackColor = System.Drawing.Color.Transparent
        Me.chkUsageVault.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUsageVault.Enabled = False
        Me.chkUsageVault.Location = New System.Drawing.Point(282, 11)
        Me.chkUsageVault.Name = "chkUsageVault"
        Me.chkUsageVault.Size = New System.Drawing.Size(53, 20)
        Me.chkUsageVault.TabIndex = 2
        Me.chkUsageVault.Text = "Vault"
        Me.chkUsageVault.Value = CType(False, Object)
        '
        'chkUsageReplicator
        '
        Me.chkUsageReplicator.BackColor = System.Drawing.Color.Transparent
        Me.chkUsageReplicator.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUsageReplicator.Location = New System.Drawing.Point(196, 11)
        Me.chkUsageReplicator.Name = "chkUsageReplicator"
        Me.chkUsageReplicator.Size = New System.Drawing.Size(80, 20)
        Me.chkUsageReplicator.TabIndex = 1
        Me.chkUsageReplicator.Text = "Replicator"
        Me.chkUsageReplicator.Value = CType(False, Object)
        '
        'pnlSecurityPublish
        '
        Me.pnlSecurityPublish.BackColor = System.Drawing.Color.Transparent
        Me.pnlSecurityPublish.Controls.Add(Me.rdoSecurityPublic)
        Me.pnlSecurityPublish.Controls.Add(Me.Label10)
        Me.pnlSecurityPublish.Controls.Add(Me.Label11)
        Me.pnlSecurityPublish.Controls.Add(Me.rdoSecurityPrivate)
        Me.pnlSecurityPublish.Controls.Add(Me.lblSecurity2)
        Me.pnlSecurityPublish.Controls.Add(Me.lblSecurity1)
        Me.pnlSecurityPublish.Location = New System.Drawing.Point(8, 37)
        Me.pnlSecurityPublish.Name = "pnlSecurityPublish"
        Me.pnlSecurityPublish.Size = New System.Drawing.Size(564, 73)
        Me.pnlSecurityPublish.TabIndex = 7
        '
        'rdoSecurityPublic
        '
        Me.rdoSecurityPublic.AutoSize = True
        Me.rdoSecurityPublic.Checked = True
        Me.rdoSecurityPublic.Location = New System.Drawing.Point(11, 23)
        Me.rdoSecurityPublic.Name = "rdoSecurityPublic"
        Me.rdoSecurityPublic.Size = New System.Drawing.Size(14, 13)
        Me.rdoSecurityPublic.TabIndex = 0
        Me.rdoSecurityPublic.TabStop = True
        Me.rdoSecurityPublic.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.Label10.Appearance = Appearance17
        Me.Label10.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(3, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 22)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Publishing"
        UltraToolTipInfo21.ToolTipTitle = "Stream Replicator & Media Routing"
        Me.tipMain.SetUltraToolTip(Me.Label10, UltraToolTipInfo21)
        '
        'Label11
        '
        Me.Label11.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(45, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(519, 1)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "0"
        '
        'rdoSecurityPrivate
        '
        Me.rdoSecurityPrivate.AutoSize = True
        Me.rdoSecurityPrivate.Location = New System.Drawing.Point(11, 47)
        Me.rdoSecurityPrivate.Name = "rdoSecurityPrivate"
        Me.rdoSecurityPrivate.Size = New System.Drawing.Size(14, 13)
        Me.rdoSecurityPrivate.TabIndex = 1
        Me.rdoSecurityPrivate.UseVisualStyleBackColor = True
        '
        'lblSecurity2
        '
        Me.lblSecurity2.Location = New System.Drawing.Point(29, 49)
        Me.lblSecurity2.Name = "lblSecurity2"
        Me.lblSecurity2.Size = New System.Drawing.Size(532, 18)
        Me.lblSecurity2.TabIndex = 9
        Me.lblSecurity2.TabStop = True
        Me.lblSecurity2.Value = "Manual: Media can only be viewed by <b>Internal Staff</b> until it is Published b" &
    "y a Media Manager."
        '
        'lblSecurity1
        '
        Me.lblSecurity1.Location = New System.Drawing.Point(29, 25)
        Me.lblSecurity1.Name = "lblSecurity1"
        Me.lblSecurity1.Size = New System.Drawing.Size(361, 18)
        Me.lblSecurity1.TabIndex = 7
        Me.lblSecurity1.TabStop = True
        Me.lblSecurity1.Value = "Automatic: Media can be viewed by <b>Anyone</b>."
        '
        'chkUsageEncoder
        '
        Me.chkUsageEncoder.BackColor = System.Drawing.Color.Transparent
        Me.chkUsageEncoder.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUsageEncoder.Location = New System.Drawing.Point(110, 11)
        Me.chkUsageEncoder.Name = "chkUsageEncoder"
        Me.chkUsageEncoder.Size = New System.Drawing.Size(80, 20)
        Me.chkUsageEncoder.TabIndex = 0
        Me.chkUsageEncoder.Text = "Encoder"
        Me.chkUsageEncoder.Value = CType(False, Object)
        '
        'Label3
        '
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(11, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 17)
        Me.Label3.TabIndex = 108
        Me.Label3.Text = "Usage:"
        UltraToolTipInfo5.ToolTipText = "If this encoder not online by this time " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "before the meeting, an ale" &
    "rt will be sent."
        UltraToolTipInfo5.ToolTipTitle = "Support Alert"
        Me.tipMain.SetUltraToolTip(Me.Label3, UltraToolTipInfo5)
        '
        'lblMediaEncoderName
        '
        Me.lblMediaEncoderName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMediaEncoderName.Location = New System.Drawing.Point(20, 58)
        Me.lblMediaEncoderName.Name = "lblMediaEncoderName"
        Me.lblMediaEncoderName.Size = New System.Drawing.Size(100, 16)
        Me.lblMediaEncoderName.TabIndex = 0
        Me.lblMediaEncoderName.Text = "Encoder Name"
        '
        'cmdOK
        '
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Location = New System.Drawing.Point(380, 32)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(380, 60)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdNext
        '
        Me.cmdNext.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdNext.Location = New System.Drawing.Point(380, 88)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(92, 23)
        Me.cmdNext.TabIndex = 6
        Me.cmdNext.Text = "Next"
        Me.cmdNext.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkInactive
        '
        Me.chkInactive.BackColor = System.Drawing.Color.Transparent
        Me.chkInactive.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkInactive.Location = New System.Drawing.Point(382, 117)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Size = New System.Drawing.Size(84, 20)
        Me.chkInactive.TabIndex = 24
        Me.chkInactive.TabStop = False
        Me.chkInactive.Text = "Inactive"
        '
        'lblTitle
        '
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(100, Byte), Integer))
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(236, Byte), Integer))
        Appearance18.TextVAlignAsString = "Middle"
        Me.lblTitle.Appearance = Appearance18
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(739, 20)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = " Edit Media Encoder"
        '
        'txtMediaEncoderName
        '
        Me.txtMediaEncoderName.CharacterCasing = MinuteTraq.GarnoDor.Controls.CharacterCasing.Proper
        Me.txtMediaEncoderName.Location = New System.Drawing.Point(124, 54)
        Me.txtMediaEncoderName.MaxLength = 50
        Me.txtMediaEncoderName.Name = "txtMediaEncoderName"
        Me.txtMediaEncoderName.RequiredField = True
        Me.txtMediaEncoderName.Size = New System.Drawing.Size(216, 21)
        Me.txtMediaEncoderName.TabIndex = 1
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(327, 108)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(44, 23)
        Me.cmdClose.TabIndex = 25
        Me.cmdClose.Text = "Close"
        Me.cmdClose.Visible = False
        '
        'tbForm
        '
        Me.tbForm.DesignerFlags = 1
        Me.tbForm.DockWithinContainer = Me
        Me.tbForm.DockWithinContainerBaseType = GetType(MinuteTraq.GarnoDor.Controls.Form)
        Me.tbForm.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.IsMainMenuBar = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1})
        UltraToolbar1.Text = "Main Menu"
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 1
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool10})
        UltraToolbar2.Text = "Standard"
        Me.tbForm.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1, UltraToolbar2})
        PopupMenuTool11.SharedPropsInternal.Caption = "File"
        ButtonTool15.InstanceProps.IsFirstInGroup = True
        PopupMenuTool11.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool15})
        Appearance1Visual1.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        ButtonTool16.SharedPropsInternal.AppearancesSmall.Appearance = Appearance1Visual1
        ButtonTool16.SharedPropsInternal.Caption = "Save Media Encoder"
        ButtonTool16.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool11, ButtonTool16})
        '
        'frmMediaEncoder_Fill_Panel
        '
        Me.frmMediaEncoder_Fill_Panel.AutoScroll = True
        Me.frmMediaEncoder_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmMediaEncoder_Fill_Panel.Controls.Add(Me.tabForm)
        Me.frmMediaEncoder_Fill_Panel.Controls.Add(Me.Label4)
        Me.frmMediaEncoder_Fill_Panel.Controls.Add(Me.Label5)
        Me.frmMediaEncoder_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmMediaEncoder_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmMediaEncoder_Fill_Panel.Controls.Add(Me.txtMediaEncoderName)
        Me.frmMediaEncoder_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmMediaEncoder_Fill_Panel.Controls.Add(Me.chkInactive)
        Me.frmMediaEncoder_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmMediaEncoder_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmMediaEncoder_Fill_Panel.Controls.Add(Me.lblMediaEncoderName)
        Me.frmMediaEncoder_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmMediaEncoder_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmMediaEncoder_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmMediaEncoder_Fill_Panel.Name = "frmMediaEncoder_Fill_Panel"
        Me.frmMediaEncoder_Fill_Panel.Size = New System.Drawing.Size(739, 579)
        Me.frmMediaEncoder_Fill_Panel.TabIndex = 0
        '
        'tabForm
        '
        Me.tabForm.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabForm.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tabForm.Controls.Add(Me.pgeBasicSettings)
        Me.tabForm.Controls.Add(Me.pgeSecurityAndRouting)
        Me.tabForm.Location = New System.Drawing.Point(8, 92)
        Me.tabForm.Name = "tabForm"
        Me.tabForm.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tabForm.Size = New System.Drawing.Size(716, 451)
        Me.tabForm.TabIndex = 108
        UltraTab3.TabPage = Me.pgeBasicSettings
        UltraTab3.Text = "Basic Settings"
        UltraTab4.TabPage = Me.pgeSecurityAndRouting
        UltraTab4.Text = "Security and Routing"
        Me.tabForm.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab3, UltraTab4})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(712, 425)
        '
        'Label4
        '
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.Label4.Appearance = Appearance19
        Me.Label4.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(8, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Encoder Setup"
        '
        'Label5
        '
        Me.Label5.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(96, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(275, 1)
        Me.Label5.TabIndex = 2
        '
        'lblReadOnly
        '
        Appearance20.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblReadOnly.Appearance = Appearance20
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 549)
        Me.lblReadOnly.Name = "lblReadOnly"
        Me.lblReadOnly.Padding = New System.Drawing.Size(8, 0)
        Me.lblReadOnly.Size = New System.Drawing.Size(739, 30)
        Me.lblReadOnly.TabIndex = 106
        Me.lblReadOnly.Text = "Your user account has read-only access."
        Me.lblReadOnly.Visible = False
        '
        '_frmMediaEncoder_Toolbars_Dock_Area_Left
        '
        Me._frmMediaEncoder_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMediaEncoder_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmMediaEncoder_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmMediaEncoder_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMediaEncoder_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmMediaEncoder_Toolbars_Dock_Area_Left.Name = "_frmMediaEncoder_Toolbars_Dock_Area_Left"
        Me._frmMediaEncoder_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 579)
        Me._frmMediaEncoder_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmMediaEncoder_Toolbars_Dock_Area_Right
        '
        Me._frmMediaEncoder_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMediaEncoder_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmMediaEncoder_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmMediaEncoder_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMediaEncoder_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(739, 48)
        Me._frmMediaEncoder_Toolbars_Dock_Area_Right.Name = "_frmMediaEncoder_Toolbars_Dock_Area_Right"
        Me._frmMediaEncoder_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 579)
        Me._frmMediaEncoder_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmMediaEncoder_Toolbars_Dock_Area_Top
        '
        Me._frmMediaEncoder_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMediaEncoder_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmMediaEncoder_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmMediaEncoder_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMediaEncoder_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmMediaEncoder_Toolbars_Dock_Area_Top.Name = "_frmMediaEncoder_Toolbars_Dock_Area_Top"
        Me._frmMediaEncoder_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(739, 48)
        Me._frmMediaEncoder_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmMediaEncoder_Toolbars_Dock_Area_Bottom
        '
        Me._frmMediaEncoder_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMediaEncoder_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmMediaEncoder_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmMediaEncoder_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMediaEncoder_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 627)
        Me._frmMediaEncoder_Toolbars_Dock_Area_Bottom.Name = "_frmMediaEncoder_Toolbars_Dock_Area_Bottom"
        Me._frmMediaEncoder_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(739, 0)
        Me._frmMediaEncoder_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'tipMain
        '
        Me.tipMain.AutoPopDelay = 10000
        Me.tipMain.ContainingControl = Me
        Me.tipMain.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        '
        'RefreshG3DDevicesButton
        '
        Me.RefreshG3DDevicesButton.Location = New System.Drawing.Point(361, 49)
        Me.RefreshG3DDevicesButton.Name = "RefreshG3DDevicesButton"
        Me.RefreshG3DDevicesButton.Size = New System.Drawing.Size(96, 23)
        Me.RefreshG3DDevicesButton.TabIndex = 10
        Me.RefreshG3DDevicesButton.Text = "Refresh Devices"
        Me.RefreshG3DDevicesButton.UseVisualStyleBackColor = True
        Me.RefreshG3DDevicesButton.Visible = False
        '
        'frmMediaEncoder
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(739, 627)
        Me.Controls.Add(Me.frmMediaEncoder_Fill_Panel)
        Me.Controls.Add(Me._frmMediaEncoder_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmMediaEncoder_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmMediaEncoder_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmMediaEncoder_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMediaEncoder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Media Encoder"
        Me.pgeG2Settings.ResumeLayout(False)
        Me.pgeG2Settings.PerformLayout()
        CType(Me.cboAudioGain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cboEncoderPreset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboVideoDevice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAudioDevice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeG1Settings.ResumeLayout(False)
        Me.pgeG1Settings.PerformLayout()
        CType(Me.txtEncoderURL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBroadcastPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBroadcastURL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetworkName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeBasicSettings.ResumeLayout(False)
        CType(Me.tabBasicSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBasicSettings.ResumeLayout(False)
        Me.pnlCommonSettings.ResumeLayout(False)
        Me.pnlCommonSettings.PerformLayout()
        CType(Me.txtLocalIP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPublicIP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSupportAlert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeSecurityAndRouting.ResumeLayout(False)
        Me.pgeSecurityAndRouting.PerformLayout()
        CType(Me.txtChannelName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk24x7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRouting.ResumeLayout(False)
        CType(Me.gridMediaRouting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSecurityStream.ResumeLayout(False)
        Me.pnlSecurityStream.PerformLayout()
        CType(Me.chkUsageVault, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUsageReplicator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSecurityPublish.ResumeLayout(False)
        Me.pnlSecurityPublish.PerformLayout()
        CType(Me.chkUsageEncoder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInactive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMediaEncoderName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmMediaEncoder_Fill_Panel.ResumeLayout(False)
        Me.frmMediaEncoder_Fill_Panel.PerformLayout()
        CType(Me.tabForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabForm.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

    Private components As System.ComponentModel.IContainer
    Friend WithEvents dsMain As M2Common.DB
    Friend WithEvents lblMediaEncoderName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdNext As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkInactive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtMediaEncoderName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents cmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents tbForm As MinuteTraq.GarnoDor.Controls.ToolBarsManager
    Friend WithEvents frmMediaEncoder_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents lblReadOnly As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents _frmMediaEncoder_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMediaEncoder_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMediaEncoder_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMediaEncoder_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
