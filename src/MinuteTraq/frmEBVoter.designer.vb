Partial Class frmEBVoter
    Inherits System.Windows.Forms.Form
    Implements IDiagnosticScriptHandler

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraListViewItem34 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem("Full Agenda", New Infragistics.Win.UltraWinListView.UltraListViewSubItem() {New Infragistics.Win.UltraWinListView.UltraListViewSubItem("1024000", Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(New Date(2011, 8, 11, 20, 13, 5, 0), Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem("Available", Nothing)}, Nothing)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEBVoter))
        Dim SubItemColumn1 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Size")
        Dim SubItemColumn2 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Modified")
        Dim SubItemColumn3 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Status")
        Dim Appearance168 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab15 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab16 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance338 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance369 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance370 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance371 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance373 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance372 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance374 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance375 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance376 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance377 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance379 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance380 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance381 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance378 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance382 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance386 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab18 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance385 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraListViewItem35 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem("Mayor Somebody", New Infragistics.Win.UltraWinListView.UltraListViewSubItem() {New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem("Board", Nothing)}, Nothing)
        Dim UltraListViewItem36 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem("Board Member Jane", New Infragistics.Win.UltraWinListView.UltraListViewSubItem() {New Infragistics.Win.UltraWinListView.UltraListViewSubItem("1", Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem("Board", Nothing)}, Nothing)
        Dim UltraListViewItem37 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem("Mary Jane Citizen", New Infragistics.Win.UltraWinListView.UltraListViewSubItem() {New Infragistics.Win.UltraWinListView.UltraListViewSubItem("2", Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem("Citizen", Nothing)}, Nothing)
        Dim SubItemColumn4 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Status")
        Dim SubItemColumn5 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Type")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance450 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab19 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab20 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab21 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab22 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab23 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab24 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance547 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab25 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab26 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab27 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance598 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance601 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab28 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab29 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance599 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab30 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab31 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance600 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance602 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance603 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance604 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance605 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance606 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance607 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim OptionSet1 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("VoteView")
        Dim OptionSet2 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("AgendaView")
        Dim OptionSet3 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("SmallView")
        Dim OptionSet4 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("DetailView")
        Dim OptionSet5 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("Highlight")
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim PopupMenuTool7 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Options")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CloseConnected")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CloseNotConnected")
        Dim StateButtonTool4 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Notes", "SmallView")
        Dim StateButtonTool14 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Online", "")
        Dim StateButtonTool19 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("AgendaTree", "")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ButtonTool10")
        Dim StateButtonTool16 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Home", "DetailView")
        Dim StateButtonTool22 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Agenda", "DetailView")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Motion")
        Dim StateButtonTool24 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Results", "DetailView")
        Dim StateButtonTool25 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Vote", "VoteView")
        Dim StateButtonTool26 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Files", "DetailView")
        Dim StateButtonTool28 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Web", "DetailView")
        Dim StateButtonTool6 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("RequestToSpeak", "")
        Dim StateButtonTool7 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SpeakerQueue", "DetailView")
        Dim StateButtonTool30 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Video", "DetailView")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Discuss")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Annotations")
        Dim LabelTool8 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Spacer")
        Dim LabelTool10 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Timer")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ButtonTool10")
        Dim Appearance474 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Motion")
        Dim Appearance475 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ListTool2 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("MotionList")
        Dim StateButtonTool29 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Agenda", "DetailView")
        Dim Appearance476 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool20 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Web", "DetailView")
        Dim Appearance477 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool2 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Home", "DetailView")
        Dim Appearance478 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool21 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Notes", "SmallView")
        Dim Appearance479 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool18 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Video", "DetailView")
        Dim Appearance480 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Discuss")
        Dim Appearance6447 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool17 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Online", "")
        Dim Appearance481 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool23 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("AgendaTree", "")
        Dim Appearance5720 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ListTool3 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("MotionList")
        Dim ListToolItem1 As Infragistics.Win.UltraWinToolbars.ListToolItem = New Infragistics.Win.UltraWinToolbars.ListToolItem
        Dim ListToolItem2 As Infragistics.Win.UltraWinToolbars.ListToolItem = New Infragistics.Win.UltraWinToolbars.ListToolItem
        Dim ListToolItem3 As Infragistics.Win.UltraWinToolbars.ListToolItem = New Infragistics.Win.UltraWinToolbars.ListToolItem
        Dim ListToolItem4 As Infragistics.Win.UltraWinToolbars.ListToolItem = New Infragistics.Win.UltraWinToolbars.ListToolItem
        Dim ListToolItem5 As Infragistics.Win.UltraWinToolbars.ListToolItem = New Infragistics.Win.UltraWinToolbars.ListToolItem
        Dim Appearance5707 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Options")
        Dim Appearance438 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool13 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("AgendaItemAutoSelect", "")
        Dim StateButtonTool10 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("AgendaPublic", "AgendaView")
        Dim StateButtonTool11 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("AgendaFull", "AgendaView")
        Dim StateButtonTool12 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("AgendaBoard", "AgendaView")
        Dim StateButtonTool5 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("AgendaStaff", "AgendaView")
        Dim StateButtonTool15 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("AgendaFile", "AgendaView")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("OptionsRemoteAssistance")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("OptionsAbout")
        Dim StateButtonTool32 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("AgendaPublic", "AgendaView")
        Dim StateButtonTool33 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("AgendaFull", "AgendaView")
        Dim StateButtonTool34 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("AgendaBoard", "AgendaView")
        Dim StateButtonTool35 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("AgendaStaff", "AgendaView")
        Dim StateButtonTool36 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("AgendaFile", "AgendaView")
        Dim StateButtonTool37 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Files", "DetailView")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool3 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("AgendaItemAutoSelect", "")
        Dim StateButtonTool38 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Vote", "VoteView")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance597 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim LabelTool18 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Spacer")
        Dim LabelTool20 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Timer")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool9 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("RequestToSpeak", "")
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool27 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SpeakerQueue", "DetailView")
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool31 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Results", "DetailView")
        Dim Appearance462 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("OptionsRemoteAssistance")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("OptionsAbout")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CloseNotConnected")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CloseConnected")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Annotations")
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AnnotNote")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Stamp_0")
        Dim StateButtonTool39 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("AnnotHighlight", "Highlight")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AnnotNote")
        Dim Appearance430 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool8 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("AnnotHighlight", "Highlight")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Stamp_0")
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim ValidationGroup1 As Infragistics.Win.Misc.ValidationGroup = New Infragistics.Win.Misc.ValidationGroup("Login")
        Me.pgeVoteResults = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.pnlVoteSummary = New System.Windows.Forms.Panel
        Me.lblVoteYes = New System.Windows.Forms.Label
        Me.lblVoteNo = New System.Windows.Forms.Label
        Me.lblVoteAbstain = New System.Windows.Forms.Label
        Me.lblVotesAbstain = New System.Windows.Forms.Label
        Me.lblVotesNo = New System.Windows.Forms.Label
        Me.lblVotesYes = New System.Windows.Forms.Label
        Me.pgeWhoVoted = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.pnlWhoVoted = New System.Windows.Forms.Panel
        Me.lblWhoVoted = New System.Windows.Forms.Label
        Me.lblVoteWaitingHeader = New System.Windows.Forms.Label
        Me.lblWhoDidntVote = New System.Windows.Forms.Label
        Me.lblVotedHeader = New System.Windows.Forms.Label
        Me.pgeNotes = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblStickyNotesItem = New MinuteTraq.GarnoDor.Controls.Label
        Me.txtNotes = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.pgeHome = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.pgeFiles = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lstFileResources = New Infragistics.Win.UltraWinListView.UltraListView
        Me.lnkFileListRefresh = New System.Windows.Forms.LinkLabel
        Me.pbFile = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.pgeAgenda = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.pbAgenda = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.pgeItem = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.pgeWeb = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.moBrowser = New System.Windows.Forms.WebBrowser
        Me.pgeVideo = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.pgeSocial = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.pgeResults = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.pnlResultsNavigation = New Infragistics.Win.Misc.UltraPanel
        Me.pnlVoteBarNav = New System.Windows.Forms.Panel
        Me.lnkVoteResultPrevious = New System.Windows.Forms.LinkLabel
        Me.lnkVoteResultNext = New System.Windows.Forms.LinkLabel
        Me.imgVoteResultNext = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.imgVoteResultBack = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.lblVoteInfo2 = New Infragistics.Win.Misc.UltraLabel
        Me.pnlVoteToggle = New System.Windows.Forms.Panel
        Me.imgVoteViewToggle = New System.Windows.Forms.PictureBox
        Me.lnkVoteViewToggle = New System.Windows.Forms.LinkLabel
        Me.tabVoteResults = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.lblVoteTitle = New Infragistics.Win.Misc.UltraLabel
        Me.lblVoteResult = New System.Windows.Forms.Label
        Me.pgeSpeakerQueue = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cmdSpeakerDelete = New Infragistics.Win.Misc.UltraButton
        Me.lblNoSpeakers = New System.Windows.Forms.Label
        Me.cmdSpeakerStop = New Infragistics.Win.Misc.UltraButton
        Me.pnlSpeakerQueue = New System.Windows.Forms.Panel
        Me.pnlSpeakerQueueInner = New System.Windows.Forms.Panel
        Me.lblBigTimer = New System.Windows.Forms.Label
        Me.cmdSpeakerNext = New Infragistics.Win.Misc.UltraButton
        Me.pgeVoteButtons = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblVoteSending = New System.Windows.Forms.Label
        Me.cmdVoteAbstain = New Infragistics.Win.Misc.UltraButton
        Me.cmdVoteYes = New Infragistics.Win.Misc.UltraButton
        Me.cmdVoteNo = New Infragistics.Win.Misc.UltraButton
        Me.pgeVoteSummary = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblVoteBarResult = New System.Windows.Forms.Label
        Me.pgeVoteInfo = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblVoteInfo = New Infragistics.Win.Misc.UltraLabel
        Me.pgeResultsSummary = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lnkHideVoteBar = New System.Windows.Forms.LinkLabel
        Me.pnlVoteCountContainer = New MinuteTraq.GarnoDor.Controls.Panel
        Me.lblVoteBarYes = New System.Windows.Forms.Label
        Me.lblVoteBarNo = New System.Windows.Forms.Label
        Me.lblVoteBarAbs = New System.Windows.Forms.Label
        Me.pgeLogin = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.pnlLogin = New Infragistics.Win.Misc.UltraPanel
        Me.cmdSettings = New Infragistics.Win.Misc.UltraButton
        Me.cmdExit = New Infragistics.Win.Misc.UltraButton
        Me.pnlVersionHolder = New MinuteTraq.GarnoDor.Controls.Panel
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lnkUpdateAvailable = New System.Windows.Forms.LinkLabel
        Me.pbIQM2 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.pnlLoginCenter = New System.Windows.Forms.Panel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.lblUserName = New Infragistics.Win.Misc.UltraLabel
        Me.cboUserName = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.lblPassword = New Infragistics.Win.Misc.UltraLabel
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.lblServer = New Infragistics.Win.Misc.UltraLabel
        Me.cboServer = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.lblServerDescription = New Infragistics.Win.Misc.UltraLabel
        Me.lblLoginWait = New System.Windows.Forms.Label
        Me.lblLoginError = New System.Windows.Forms.Label
        Me.cmdLogin = New Infragistics.Win.Misc.UltraButton
        Me.pbLogo = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.pgeMainUI = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.pgeMainUI_Fill_Panel = New Infragistics.Win.Misc.UltraPanel
        Me.splitMain = New System.Windows.Forms.SplitContainer
        Me.splitLeft = New System.Windows.Forms.SplitContainer
        Me.tabSmallView = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.splitLeftBottom = New System.Windows.Forms.SplitContainer
        Me.lstOnline = New Infragistics.Win.UltraWinListView.UltraListView
        Me.lblOnline = New Infragistics.Win.Misc.UltraLabel
        Me.treeMain = New MinuteTraq.ScrollableTree
        Me.pnlAgendaHeader = New System.Windows.Forms.Panel
        Me.lblGotoCurrent = New Infragistics.Win.Misc.UltraLabel
        Me.lblAgenda = New Infragistics.Win.Misc.UltraLabel
        Me.splitRight = New System.Windows.Forms.SplitContainer
        Me.tabDetail = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.pnlVoteBar = New Infragistics.Win.Misc.UltraPanel
        Me.tabVoteBar = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.lblVoteBarTitle = New Infragistics.Win.Misc.UltraLabel
        Me.pnlVoteBarBottom = New System.Windows.Forms.Panel
        Me.tabVoteBarInfo = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.pnlVoteBarBottomExtra = New System.Windows.Forms.Panel
        Me.pnlVoteExtraDivider = New System.Windows.Forms.Panel
        Me.lblWaitingOn = New Infragistics.Win.Misc.UltraLabel
        Me.pnlEndVote = New System.Windows.Forms.Panel
        Me.btnEndVote = New Infragistics.Win.Misc.UltraButton
        Me.pnlTopSlidedown = New Infragistics.Win.Misc.UltraPanel
        Me.cmdSpeakerQueueCancel = New Infragistics.Win.Misc.UltraButton
        Me.lblSlidedownMessage = New System.Windows.Forms.Label
        Me._pgeMainUI_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.tbMain = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._pgeMainUI_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._pgeMainUI_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._pgeMainUI_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.tabForm = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.EBRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.Validator = New Infragistics.Win.Misc.UltraValidator(Me.components)
        Me.tmrAnimation = New System.Windows.Forms.Timer(Me.components)
        Me.tmrVoteBlink = New System.Windows.Forms.Timer(Me.components)
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.tmrAnnotationsUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.pgeVoteResults.SuspendLayout()
        Me.pnlVoteSummary.SuspendLayout()
        Me.pgeWhoVoted.SuspendLayout()
        Me.pnlWhoVoted.SuspendLayout()
        Me.pgeNotes.SuspendLayout()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeFiles.SuspendLayout()
        CType(Me.lstFileResources, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeAgenda.SuspendLayout()
        Me.pgeWeb.SuspendLayout()
        Me.pgeResults.SuspendLayout()
        Me.pnlResultsNavigation.ClientArea.SuspendLayout()
        Me.pnlResultsNavigation.SuspendLayout()
        Me.pnlVoteBarNav.SuspendLayout()
        Me.pnlVoteToggle.SuspendLayout()
        CType(Me.imgVoteViewToggle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabVoteResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabVoteResults.SuspendLayout()
        Me.pgeSpeakerQueue.SuspendLayout()
        Me.pnlSpeakerQueue.SuspendLayout()
        Me.pgeVoteButtons.SuspendLayout()
        Me.pgeVoteSummary.SuspendLayout()
        Me.pgeVoteInfo.SuspendLayout()
        Me.pgeResultsSummary.SuspendLayout()
        Me.pnlVoteCountContainer.SuspendLayout()
        Me.pgeLogin.SuspendLayout()
        Me.pnlLogin.ClientArea.SuspendLayout()
        Me.pnlLogin.SuspendLayout()
        Me.pnlVersionHolder.SuspendLayout()
        Me.pnlLoginCenter.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.cboUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboServer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeMainUI.SuspendLayout()
        Me.pgeMainUI_Fill_Panel.ClientArea.SuspendLayout()
        Me.pgeMainUI_Fill_Panel.SuspendLayout()
        Me.splitMain.Panel1.SuspendLayout()
        Me.splitMain.Panel2.SuspendLayout()
        Me.splitMain.SuspendLayout()
        Me.splitLeft.Panel1.SuspendLayout()
        Me.splitLeft.Panel2.SuspendLayout()
        Me.splitLeft.SuspendLayout()
        CType(Me.tabSmallView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSmallView.SuspendLayout()
        Me.splitLeftBottom.Panel1.SuspendLayout()
        Me.splitLeftBottom.Panel2.SuspendLayout()
        Me.splitLeftBottom.SuspendLayout()
        CType(Me.lstOnline, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAgendaHeader.SuspendLayout()
        Me.splitRight.Panel1.SuspendLayout()
        Me.splitRight.SuspendLayout()
        CType(Me.tabDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDetail.SuspendLayout()
        Me.pnlVoteBar.ClientArea.SuspendLayout()
        Me.pnlVoteBar.SuspendLayout()
        CType(Me.tabVoteBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabVoteBar.SuspendLayout()
        Me.pnlVoteBarBottom.SuspendLayout()
        CType(Me.tabVoteBarInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabVoteBarInfo.SuspendLayout()
        Me.pnlVoteBarBottomExtra.SuspendLayout()
        Me.pnlEndVote.SuspendLayout()
        Me.pnlTopSlidedown.ClientArea.SuspendLayout()
        Me.pnlTopSlidedown.SuspendLayout()
        CType(Me.tbMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabForm.SuspendLayout()
        CType(Me.Validator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pgeVoteResults
        '
        Me.pgeVoteResults.Controls.Add(Me.pnlVoteSummary)
        Me.pgeVoteResults.Location = New System.Drawing.Point(0, 0)
        Me.pgeVoteResults.Name = "pgeVoteResults"
        Me.pgeVoteResults.Size = New System.Drawing.Size(699, 238)
        '
        'pnlVoteSummary
        '
        Me.pnlVoteSummary.BackColor = System.Drawing.Color.Transparent
        Me.pnlVoteSummary.Controls.Add(Me.lblVoteYes)
        Me.pnlVoteSummary.Controls.Add(Me.lblVoteNo)
        Me.pnlVoteSummary.Controls.Add(Me.lblVoteAbstain)
        Me.pnlVoteSummary.Controls.Add(Me.lblVotesAbstain)
        Me.pnlVoteSummary.Controls.Add(Me.lblVotesNo)
        Me.pnlVoteSummary.Controls.Add(Me.lblVotesYes)
        Me.pnlVoteSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVoteSummary.Location = New System.Drawing.Point(0, 0)
        Me.pnlVoteSummary.Name = "pnlVoteSummary"
        Me.pnlVoteSummary.Size = New System.Drawing.Size(699, 238)
        Me.pnlVoteSummary.TabIndex = 20
        '
        'lblVoteYes
        '
        Me.lblVoteYes.BackColor = System.Drawing.Color.Transparent
        Me.lblVoteYes.Font = New System.Drawing.Font("Arial Rounded MT Bold", 27.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoteYes.ForeColor = System.Drawing.Color.Green
        Me.lblVoteYes.Location = New System.Drawing.Point(21, -15)
        Me.lblVoteYes.Name = "lblVoteYes"
        Me.lblVoteYes.Size = New System.Drawing.Size(191, 64)
        Me.lblVoteYes.TabIndex = 19
        Me.lblVoteYes.Text = "YES"
        Me.lblVoteYes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVoteNo
        '
        Me.lblVoteNo.BackColor = System.Drawing.Color.Transparent
        Me.lblVoteNo.Font = New System.Drawing.Font("Arial Rounded MT Bold", 27.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoteNo.ForeColor = System.Drawing.Color.DarkRed
        Me.lblVoteNo.Location = New System.Drawing.Point(256, -15)
        Me.lblVoteNo.Name = "lblVoteNo"
        Me.lblVoteNo.Size = New System.Drawing.Size(191, 64)
        Me.lblVoteNo.TabIndex = 20
        Me.lblVoteNo.Text = "NO"
        Me.lblVoteNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVoteAbstain
        '
        Me.lblVoteAbstain.BackColor = System.Drawing.Color.Transparent
        Me.lblVoteAbstain.Font = New System.Drawing.Font("Arial Rounded MT Bold", 27.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoteAbstain.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblVoteAbstain.Location = New System.Drawing.Point(491, -15)
        Me.lblVoteAbstain.Name = "lblVoteAbstain"
        Me.lblVoteAbstain.Size = New System.Drawing.Size(191, 64)
        Me.lblVoteAbstain.TabIndex = 21
        Me.lblVoteAbstain.Text = "ABS"
        Me.lblVoteAbstain.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVotesAbstain
        '
        Me.lblVotesAbstain.BackColor = System.Drawing.Color.Transparent
        Me.lblVotesAbstain.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVotesAbstain.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblVotesAbstain.Location = New System.Drawing.Point(469, 33)
        Me.lblVotesAbstain.Name = "lblVotesAbstain"
        Me.lblVotesAbstain.Size = New System.Drawing.Size(235, 140)
        Me.lblVotesAbstain.TabIndex = 18
        Me.lblVotesAbstain.Text = "Daryl" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "John" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Doug" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Jen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dave" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bill" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Erin" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mike" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Harry" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Matthew" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Randy" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bob"
        Me.lblVotesAbstain.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVotesNo
        '
        Me.lblVotesNo.BackColor = System.Drawing.Color.Transparent
        Me.lblVotesNo.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVotesNo.ForeColor = System.Drawing.Color.DarkRed
        Me.lblVotesNo.Location = New System.Drawing.Point(234, 33)
        Me.lblVotesNo.Name = "lblVotesNo"
        Me.lblVotesNo.Size = New System.Drawing.Size(235, 140)
        Me.lblVotesNo.TabIndex = 17
        Me.lblVotesNo.Text = "Daryl" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "John" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Doug" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Jen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dave" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bill" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Erin" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mike" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Harry" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Matthew" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Randy" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bob"
        Me.lblVotesNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVotesYes
        '
        Me.lblVotesYes.BackColor = System.Drawing.Color.Transparent
        Me.lblVotesYes.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVotesYes.ForeColor = System.Drawing.Color.Green
        Me.lblVotesYes.Location = New System.Drawing.Point(0, 33)
        Me.lblVotesYes.Name = "lblVotesYes"
        Me.lblVotesYes.Size = New System.Drawing.Size(234, 140)
        Me.lblVotesYes.TabIndex = 16
        Me.lblVotesYes.Text = "Reginald McSuperlongname"
        Me.lblVotesYes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pgeWhoVoted
        '
        Me.pgeWhoVoted.Controls.Add(Me.pnlWhoVoted)
        Me.pgeWhoVoted.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeWhoVoted.Name = "pgeWhoVoted"
        Me.pgeWhoVoted.Size = New System.Drawing.Size(699, 238)
        '
        'pnlWhoVoted
        '
        Me.pnlWhoVoted.Controls.Add(Me.lblWhoVoted)
        Me.pnlWhoVoted.Controls.Add(Me.lblVoteWaitingHeader)
        Me.pnlWhoVoted.Controls.Add(Me.lblWhoDidntVote)
        Me.pnlWhoVoted.Controls.Add(Me.lblVotedHeader)
        Me.pnlWhoVoted.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlWhoVoted.Location = New System.Drawing.Point(0, 0)
        Me.pnlWhoVoted.Name = "pnlWhoVoted"
        Me.pnlWhoVoted.Size = New System.Drawing.Size(699, 238)
        Me.pnlWhoVoted.TabIndex = 21
        '
        'lblWhoVoted
        '
        Me.lblWhoVoted.BackColor = System.Drawing.Color.Transparent
        Me.lblWhoVoted.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWhoVoted.ForeColor = System.Drawing.Color.Black
        Me.lblWhoVoted.Location = New System.Drawing.Point(0, 86)
        Me.lblWhoVoted.Name = "lblWhoVoted"
        Me.lblWhoVoted.Size = New System.Drawing.Size(380, 204)
        Me.lblWhoVoted.TabIndex = 16
        Me.lblWhoVoted.Text = "Reginald McSuperlongname" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "aaaaaaaaaaa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "aaaaaaaaaaa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "aaaaaaaaaaa"
        Me.lblWhoVoted.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVoteWaitingHeader
        '
        Me.lblVoteWaitingHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblVoteWaitingHeader.Font = New System.Drawing.Font("Arial Rounded MT Bold", 27.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoteWaitingHeader.ForeColor = System.Drawing.Color.Black
        Me.lblVoteWaitingHeader.Location = New System.Drawing.Point(380, 0)
        Me.lblVoteWaitingHeader.Name = "lblVoteWaitingHeader"
        Me.lblVoteWaitingHeader.Size = New System.Drawing.Size(324, 41)
        Me.lblVoteWaitingHeader.TabIndex = 20
        Me.lblVoteWaitingHeader.Text = "WAITING - 100"
        Me.lblVoteWaitingHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWhoDidntVote
        '
        Me.lblWhoDidntVote.BackColor = System.Drawing.Color.Transparent
        Me.lblWhoDidntVote.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWhoDidntVote.ForeColor = System.Drawing.Color.Black
        Me.lblWhoDidntVote.Location = New System.Drawing.Point(380, 86)
        Me.lblWhoDidntVote.Name = "lblWhoDidntVote"
        Me.lblWhoDidntVote.Size = New System.Drawing.Size(324, 204)
        Me.lblWhoDidntVote.TabIndex = 18
        Me.lblWhoDidntVote.Text = "Daryl" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "John" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Doug" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Jen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dave" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bill" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Erin" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mike" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Harry" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Matthew" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Randy" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bob"
        Me.lblWhoDidntVote.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVotedHeader
        '
        Me.lblVotedHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblVotedHeader.Font = New System.Drawing.Font("Arial Rounded MT Bold", 27.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVotedHeader.ForeColor = System.Drawing.Color.DarkGray
        Me.lblVotedHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblVotedHeader.Name = "lblVotedHeader"
        Me.lblVotedHeader.Size = New System.Drawing.Size(380, 41)
        Me.lblVotedHeader.TabIndex = 19
        Me.lblVotedHeader.Text = "VOTED - 100"
        Me.lblVotedHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pgeNotes
        '
        Me.pgeNotes.Controls.Add(Me.lblStickyNotesItem)
        Me.pgeNotes.Controls.Add(Me.txtNotes)
        Me.pgeNotes.Location = New System.Drawing.Point(0, 0)
        Me.pgeNotes.Name = "pgeNotes"
        Me.pgeNotes.Size = New System.Drawing.Size(264, 94)
        '
        'lblStickyNotesItem
        '
        Me.lblStickyNotesItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Me.lblStickyNotesItem.Appearance = Appearance11
        Me.lblStickyNotesItem.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStickyNotesItem.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStickyNotesItem.Location = New System.Drawing.Point(3, 78)
        Me.lblStickyNotesItem.Name = "lblStickyNotesItem"
        Me.lblStickyNotesItem.Size = New System.Drawing.Size(255, 14)
        Me.lblStickyNotesItem.TabIndex = 1
        Me.lblStickyNotesItem.Text = "Notes for Item 1.b"
        Me.lblStickyNotesItem.Visible = False
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Appearance49.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance49.BackColorAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance49.ForeColorDisabled = System.Drawing.Color.Gray
        Me.txtNotes.Appearance = Appearance49
        Me.txtNotes.BackColor = System.Drawing.Color.Transparent
        Me.txtNotes.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(0, 0)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(264, 94)
        Me.txtNotes.TabIndex = 0
        Me.txtNotes.Text = "My Notes"
        Me.txtNotes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pgeHome
        '
        Me.pgeHome.Location = New System.Drawing.Point(0, 0)
        Me.pgeHome.Name = "pgeHome"
        Me.pgeHome.Size = New System.Drawing.Size(756, 480)
        '
        'pgeFiles
        '
        Me.pgeFiles.Controls.Add(Me.lstFileResources)
        Me.pgeFiles.Controls.Add(Me.lnkFileListRefresh)
        Me.pgeFiles.Controls.Add(Me.pbFile)
        Me.pgeFiles.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeFiles.Name = "pgeFiles"
        Me.pgeFiles.Size = New System.Drawing.Size(756, 480)
        '
        'lstFileResources
        '
        Me.lstFileResources.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.lstFileResources.Appearance = Appearance5
        Me.lstFileResources.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        UltraListViewItem34.Key = "Agenda\Full.pdf"
        Me.lstFileResources.Items.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewItem() {UltraListViewItem34})
        Me.lstFileResources.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.lstFileResources.ItemSettings.DefaultImage = CType(resources.GetObject("lstFileResources.ItemSettings.DefaultImage"), System.Drawing.Image)
        Me.lstFileResources.Location = New System.Drawing.Point(25, 6)
        Me.lstFileResources.MainColumn.DataType = GetType(String)
        Me.lstFileResources.Name = "lstFileResources"
        Me.lstFileResources.Size = New System.Drawing.Size(698, 352)
        SubItemColumn1.DataType = GetType(Long)
        SubItemColumn1.Key = "Size"
        SubItemColumn1.VisibleInTilesView = Infragistics.Win.DefaultableBoolean.[False]
        SubItemColumn2.DataType = GetType(Date)
        SubItemColumn2.Key = "Modified"
        SubItemColumn2.VisibleInTilesView = Infragistics.Win.DefaultableBoolean.[False]
        SubItemColumn3.DataType = GetType(String)
        SubItemColumn3.Key = "Status"
        Me.lstFileResources.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {SubItemColumn1, SubItemColumn2, SubItemColumn3})
        Me.lstFileResources.TabIndex = 0
        Me.lstFileResources.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Tiles
        Me.lstFileResources.ViewSettingsTiles.SubItemsVisibleByDefault = True
        '
        'lnkFileListRefresh
        '
        Me.lnkFileListRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkFileListRefresh.AutoSize = True
        Me.lnkFileListRefresh.BackColor = System.Drawing.Color.Transparent
        Me.lnkFileListRefresh.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkFileListRefresh.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkFileListRefresh.Location = New System.Drawing.Point(608, 437)
        Me.lnkFileListRefresh.Name = "lnkFileListRefresh"
        Me.lnkFileListRefresh.Size = New System.Drawing.Size(95, 15)
        Me.lnkFileListRefresh.TabIndex = 2
        Me.lnkFileListRefresh.TabStop = True
        Me.lnkFileListRefresh.Text = "Refresh File List"
        '
        'pbFile
        '
        Me.pbFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbFile.Location = New System.Drawing.Point(45, 410)
        Me.pbFile.Name = "pbFile"
        Me.pbFile.Size = New System.Drawing.Size(658, 54)
        Me.pbFile.TabIndex = 1
        Me.pbFile.Text = "Downloading File  [Formatted]"
        Me.pbFile.Visible = False
        '
        'pgeAgenda
        '
        Me.pgeAgenda.Controls.Add(Me.pbAgenda)
        Me.pgeAgenda.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeAgenda.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pgeAgenda.Name = "pgeAgenda"
        Me.pgeAgenda.Size = New System.Drawing.Size(756, 480)
        '
        'pbAgenda
        '
        Me.pbAgenda.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbAgenda.Location = New System.Drawing.Point(45, 315)
        Me.pbAgenda.Name = "pbAgenda"
        Me.pbAgenda.Size = New System.Drawing.Size(658, 54)
        Me.pbAgenda.TabIndex = 2
        Me.pbAgenda.Text = "Downloading File  [Formatted]"
        Me.pbAgenda.Visible = False
        '
        'pgeItem
        '
        Me.pgeItem.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeItem.Name = "pgeItem"
        Me.pgeItem.Size = New System.Drawing.Size(756, 480)
        '
        'pgeWeb
        '
        Me.pgeWeb.Controls.Add(Me.moBrowser)
        Me.pgeWeb.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeWeb.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pgeWeb.Name = "pgeWeb"
        Me.pgeWeb.Size = New System.Drawing.Size(756, 480)
        '
        'moBrowser
        '
        Me.moBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.moBrowser.Location = New System.Drawing.Point(0, 0)
        Me.moBrowser.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.moBrowser.MinimumSize = New System.Drawing.Size(13, 13)
        Me.moBrowser.Name = "moBrowser"
        Me.moBrowser.Size = New System.Drawing.Size(756, 480)
        Me.moBrowser.TabIndex = 0
        Me.moBrowser.Url = New System.Uri("", System.UriKind.Relative)
        '
        'pgeVideo
        '
        Me.pgeVideo.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeVideo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pgeVideo.Name = "pgeVideo"
        Me.pgeVideo.Size = New System.Drawing.Size(756, 480)
        '
        'pgeSocial
        '
        Me.pgeSocial.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeSocial.Name = "pgeSocial"
        Me.pgeSocial.Size = New System.Drawing.Size(756, 480)
        '
        'pgeResults
        '
        Me.pgeResults.Controls.Add(Me.pnlResultsNavigation)
        Me.pgeResults.Controls.Add(Me.lblVoteInfo2)
        Me.pgeResults.Controls.Add(Me.pnlVoteToggle)
        Me.pgeResults.Controls.Add(Me.tabVoteResults)
        Me.pgeResults.Controls.Add(Me.lblVoteTitle)
        Me.pgeResults.Controls.Add(Me.lblVoteResult)
        Me.pgeResults.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeResults.Name = "pgeResults"
        Me.pgeResults.Size = New System.Drawing.Size(756, 480)
        '
        'pnlResultsNavigation
        '
        Me.pnlResultsNavigation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance168.BackColor2 = System.Drawing.Color.Silver
        Appearance168.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.pnlResultsNavigation.Appearance = Appearance168
        '
        'pnlResultsNavigation.ClientArea
        '
        Me.pnlResultsNavigation.ClientArea.Controls.Add(Me.pnlVoteBarNav)
        Me.pnlResultsNavigation.Location = New System.Drawing.Point(0, 0)
        Me.pnlResultsNavigation.Name = "pnlResultsNavigation"
        Me.pnlResultsNavigation.Size = New System.Drawing.Size(757, 32)
        Me.pnlResultsNavigation.TabIndex = 26
        '
        'pnlVoteBarNav
        '
        Me.pnlVoteBarNav.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlVoteBarNav.BackColor = System.Drawing.Color.Transparent
        Me.pnlVoteBarNav.Controls.Add(Me.lnkVoteResultPrevious)
        Me.pnlVoteBarNav.Controls.Add(Me.lnkVoteResultNext)
        Me.pnlVoteBarNav.Controls.Add(Me.imgVoteResultNext)
        Me.pnlVoteBarNav.Controls.Add(Me.imgVoteResultBack)
        Me.pnlVoteBarNav.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.pnlVoteBarNav.Location = New System.Drawing.Point(0, 2)
        Me.pnlVoteBarNav.Name = "pnlVoteBarNav"
        Me.pnlVoteBarNav.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.pnlVoteBarNav.Size = New System.Drawing.Size(333, 28)
        Me.pnlVoteBarNav.TabIndex = 25
        '
        'lnkVoteResultPrevious
        '
        Me.lnkVoteResultPrevious.BackColor = System.Drawing.Color.Transparent
        Me.lnkVoteResultPrevious.Dock = System.Windows.Forms.DockStyle.Left
        Me.lnkVoteResultPrevious.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkVoteResultPrevious.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lnkVoteResultPrevious.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkVoteResultPrevious.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkVoteResultPrevious.Location = New System.Drawing.Point(37, 0)
        Me.lnkVoteResultPrevious.Name = "lnkVoteResultPrevious"
        Me.lnkVoteResultPrevious.Size = New System.Drawing.Size(138, 28)
        Me.lnkVoteResultPrevious.TabIndex = 31
        Me.lnkVoteResultPrevious.TabStop = True
        Me.lnkVoteResultPrevious.Text = "Previous Vote"
        Me.lnkVoteResultPrevious.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkVoteResultNext
        '
        Me.lnkVoteResultNext.BackColor = System.Drawing.Color.Transparent
        Me.lnkVoteResultNext.Dock = System.Windows.Forms.DockStyle.Right
        Me.lnkVoteResultNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkVoteResultNext.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lnkVoteResultNext.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkVoteResultNext.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkVoteResultNext.Location = New System.Drawing.Point(178, 0)
        Me.lnkVoteResultNext.Name = "lnkVoteResultNext"
        Me.lnkVoteResultNext.Size = New System.Drawing.Size(126, 28)
        Me.lnkVoteResultNext.TabIndex = 32
        Me.lnkVoteResultNext.TabStop = True
        Me.lnkVoteResultNext.Text = "Next Vote"
        Me.lnkVoteResultNext.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'imgVoteResultNext
        '
        Me.imgVoteResultNext.BackColor = System.Drawing.Color.Transparent
        Me.imgVoteResultNext.BorderShadowColor = System.Drawing.Color.Empty
        Me.imgVoteResultNext.BorderShadowDepth = CType(0, Byte)
        Me.imgVoteResultNext.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.imgVoteResultNext.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.imgVoteResultNext.DefaultImage = CType(resources.GetObject("imgVoteResultNext.DefaultImage"), System.Drawing.Image)
        Me.imgVoteResultNext.Dock = System.Windows.Forms.DockStyle.Right
        Me.imgVoteResultNext.Location = New System.Drawing.Point(304, 0)
        Me.imgVoteResultNext.Name = "imgVoteResultNext"
        Me.imgVoteResultNext.ScaleImage = Infragistics.Win.ScaleImage.Always
        Me.imgVoteResultNext.Size = New System.Drawing.Size(29, 28)
        Me.imgVoteResultNext.TabIndex = 34
        '
        'imgVoteResultBack
        '
        Me.imgVoteResultBack.BackColor = System.Drawing.Color.Transparent
        Me.imgVoteResultBack.BorderShadowColor = System.Drawing.Color.Empty
        Me.imgVoteResultBack.BorderShadowDepth = CType(0, Byte)
        Me.imgVoteResultBack.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.imgVoteResultBack.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.imgVoteResultBack.DefaultImage = CType(resources.GetObject("imgVoteResultBack.DefaultImage"), System.Drawing.Image)
        Me.imgVoteResultBack.Dock = System.Windows.Forms.DockStyle.Left
        Me.imgVoteResultBack.Location = New System.Drawing.Point(8, 0)
        Me.imgVoteResultBack.Name = "imgVoteResultBack"
        Me.imgVoteResultBack.ScaleImage = Infragistics.Win.ScaleImage.Always
        Me.imgVoteResultBack.Size = New System.Drawing.Size(29, 28)
        Me.imgVoteResultBack.TabIndex = 33
        '
        'lblVoteInfo2
        '
        Me.lblVoteInfo2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance50.BackColor = System.Drawing.Color.Transparent
        Appearance50.TextHAlignAsString = "Center"
        Appearance50.TextVAlignAsString = "Top"
        Me.lblVoteInfo2.Appearance = Appearance50
        Me.lblVoteInfo2.Font = New System.Drawing.Font("Verdana", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoteInfo2.Location = New System.Drawing.Point(8, 227)
        Me.lblVoteInfo2.Name = "lblVoteInfo2"
        Me.lblVoteInfo2.Padding = New System.Drawing.Size(4, 4)
        Me.lblVoteInfo2.Size = New System.Drawing.Size(731, 29)
        Me.lblVoteInfo2.TabIndex = 23
        Me.lblVoteInfo2.Text = "Mover: Abraham Lincoln. Seconder: Bruce Wayne. 10 of 20 votes cast."
        Me.lblVoteInfo2.UseMnemonic = False
        Me.lblVoteInfo2.Visible = False
        '
        'pnlVoteToggle
        '
        Me.pnlVoteToggle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlVoteToggle.BackColor = System.Drawing.Color.Transparent
        Me.pnlVoteToggle.Controls.Add(Me.imgVoteViewToggle)
        Me.pnlVoteToggle.Controls.Add(Me.lnkVoteViewToggle)
        Me.pnlVoteToggle.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.pnlVoteToggle.Location = New System.Drawing.Point(568, 453)
        Me.pnlVoteToggle.Name = "pnlVoteToggle"
        Me.pnlVoteToggle.Size = New System.Drawing.Size(185, 34)
        Me.pnlVoteToggle.TabIndex = 22
        Me.pnlVoteToggle.Visible = False
        '
        'imgVoteViewToggle
        '
        Me.imgVoteViewToggle.Image = CType(resources.GetObject("imgVoteViewToggle.Image"), System.Drawing.Image)
        Me.imgVoteViewToggle.Location = New System.Drawing.Point(3, 0)
        Me.imgVoteViewToggle.Name = "imgVoteViewToggle"
        Me.imgVoteViewToggle.Size = New System.Drawing.Size(35, 30)
        Me.imgVoteViewToggle.TabIndex = 9
        Me.imgVoteViewToggle.TabStop = False
        '
        'lnkVoteViewToggle
        '
        Me.lnkVoteViewToggle.AutoSize = True
        Me.lnkVoteViewToggle.BackColor = System.Drawing.Color.Transparent
        Me.lnkVoteViewToggle.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lnkVoteViewToggle.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkVoteViewToggle.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkVoteViewToggle.Location = New System.Drawing.Point(44, 8)
        Me.lnkVoteViewToggle.Name = "lnkVoteViewToggle"
        Me.lnkVoteViewToggle.Size = New System.Drawing.Size(138, 15)
        Me.lnkVoteViewToggle.TabIndex = 8
        Me.lnkVoteViewToggle.TabStop = True
        Me.lnkVoteViewToggle.Text = "Show Who Hasn't Voted"
        Me.lnkVoteViewToggle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tabVoteResults
        '
        Me.tabVoteResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance74.BackColor = System.Drawing.Color.Transparent
        Me.tabVoteResults.Appearance = Appearance74
        Me.tabVoteResults.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.tabVoteResults.Controls.Add(Me.pgeVoteResults)
        Me.tabVoteResults.Controls.Add(Me.pgeWhoVoted)
        Me.tabVoteResults.Location = New System.Drawing.Point(25, 215)
        Me.tabVoteResults.Name = "tabVoteResults"
        Me.tabVoteResults.SharedControlsPage = Me.UltraTabSharedControlsPage4
        Me.tabVoteResults.Size = New System.Drawing.Size(699, 238)
        Me.tabVoteResults.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Dot
        Me.tabVoteResults.TabIndex = 21
        UltraTab15.Key = "pgeVoteTally"
        UltraTab15.TabPage = Me.pgeVoteResults
        UltraTab15.Text = ""
        UltraTab16.Key = "pgeWhoVoted"
        UltraTab16.TabPage = Me.pgeWhoVoted
        UltraTab16.Text = ""
        Me.tabVoteResults.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab15, UltraTab16})
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(699, 238)
        '
        'lblVoteTitle
        '
        Me.lblVoteTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance338.TextHAlignAsString = "Center"
        Appearance338.TextVAlignAsString = "Middle"
        Me.lblVoteTitle.Appearance = Appearance338
        Me.lblVoteTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoteTitle.Location = New System.Drawing.Point(3, 86)
        Me.lblVoteTitle.Name = "lblVoteTitle"
        Me.lblVoteTitle.Padding = New System.Drawing.Size(4, 4)
        Me.lblVoteTitle.Size = New System.Drawing.Size(754, 73)
        Me.lblVoteTitle.TabIndex = 0
        Me.lblVoteTitle.Text = resources.GetString("lblVoteTitle.Text")
        Me.lblVoteTitle.UseMnemonic = False
        '
        'lblVoteResult
        '
        Me.lblVoteResult.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVoteResult.BackColor = System.Drawing.Color.Transparent
        Me.lblVoteResult.Font = New System.Drawing.Font("Arial Rounded MT Bold", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoteResult.ForeColor = System.Drawing.Color.Green
        Me.lblVoteResult.Location = New System.Drawing.Point(0, 153)
        Me.lblVoteResult.Name = "lblVoteResult"
        Me.lblVoteResult.Size = New System.Drawing.Size(757, 59)
        Me.lblVoteResult.TabIndex = 13
        Me.lblVoteResult.Text = "PASS / FAIL"
        Me.lblVoteResult.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblVoteResult.Visible = False
        '
        'pgeSpeakerQueue
        '
        Me.pgeSpeakerQueue.Controls.Add(Me.cmdSpeakerDelete)
        Me.pgeSpeakerQueue.Controls.Add(Me.lblNoSpeakers)
        Me.pgeSpeakerQueue.Controls.Add(Me.cmdSpeakerStop)
        Me.pgeSpeakerQueue.Controls.Add(Me.pnlSpeakerQueue)
        Me.pgeSpeakerQueue.Controls.Add(Me.lblBigTimer)
        Me.pgeSpeakerQueue.Controls.Add(Me.cmdSpeakerNext)
        Me.pgeSpeakerQueue.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeSpeakerQueue.Name = "pgeSpeakerQueue"
        Me.pgeSpeakerQueue.Size = New System.Drawing.Size(756, 480)
        '
        'cmdSpeakerDelete
        '
        Me.cmdSpeakerDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpeakerDelete.Location = New System.Drawing.Point(497, 20)
        Me.cmdSpeakerDelete.Name = "cmdSpeakerDelete"
        Me.cmdSpeakerDelete.ShowFocusRect = False
        Me.cmdSpeakerDelete.Size = New System.Drawing.Size(225, 53)
        Me.cmdSpeakerDelete.TabIndex = 10
        Me.cmdSpeakerDelete.Text = "Remove Selected"
        '
        'lblNoSpeakers
        '
        Me.lblNoSpeakers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNoSpeakers.AutoSize = True
        Me.lblNoSpeakers.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoSpeakers.Location = New System.Drawing.Point(223, 79)
        Me.lblNoSpeakers.Name = "lblNoSpeakers"
        Me.lblNoSpeakers.Size = New System.Drawing.Size(307, 31)
        Me.lblNoSpeakers.TabIndex = 9
        Me.lblNoSpeakers.Text = "No Speakers in Queue"
        Me.lblNoSpeakers.Visible = False
        '
        'cmdSpeakerStop
        '
        Me.cmdSpeakerStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpeakerStop.Location = New System.Drawing.Point(251, 20)
        Me.cmdSpeakerStop.Name = "cmdSpeakerStop"
        Me.cmdSpeakerStop.ShowFocusRect = False
        Me.cmdSpeakerStop.Size = New System.Drawing.Size(225, 53)
        Me.cmdSpeakerStop.TabIndex = 8
        Me.cmdSpeakerStop.Text = "Speaker is Finished"
        '
        'pnlSpeakerQueue
        '
        Me.pnlSpeakerQueue.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSpeakerQueue.AutoScroll = True
        Me.pnlSpeakerQueue.BackColor = System.Drawing.Color.Transparent
        Me.pnlSpeakerQueue.Controls.Add(Me.pnlSpeakerQueueInner)
        Me.pnlSpeakerQueue.Location = New System.Drawing.Point(8, 110)
        Me.pnlSpeakerQueue.Name = "pnlSpeakerQueue"
        Me.pnlSpeakerQueue.Size = New System.Drawing.Size(733, 368)
        Me.pnlSpeakerQueue.TabIndex = 7
        '
        'pnlSpeakerQueueInner
        '
        Me.pnlSpeakerQueueInner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSpeakerQueueInner.Location = New System.Drawing.Point(3, 3)
        Me.pnlSpeakerQueueInner.Name = "pnlSpeakerQueueInner"
        Me.pnlSpeakerQueueInner.Size = New System.Drawing.Size(730, 280)
        Me.pnlSpeakerQueueInner.TabIndex = 2
        '
        'lblBigTimer
        '
        Me.lblBigTimer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBigTimer.AutoSize = True
        Me.lblBigTimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBigTimer.Location = New System.Drawing.Point(334, 76)
        Me.lblBigTimer.Name = "lblBigTimer"
        Me.lblBigTimer.Size = New System.Drawing.Size(71, 31)
        Me.lblBigTimer.TabIndex = 6
        Me.lblBigTimer.Text = "0:00"
        '
        'cmdSpeakerNext
        '
        Me.cmdSpeakerNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpeakerNext.Location = New System.Drawing.Point(3, 20)
        Me.cmdSpeakerNext.Name = "cmdSpeakerNext"
        Me.cmdSpeakerNext.ShowFocusRect = False
        Me.cmdSpeakerNext.Size = New System.Drawing.Size(225, 53)
        Me.cmdSpeakerNext.TabIndex = 5
        Me.cmdSpeakerNext.Text = "Next Speaker"
        '
        'pgeVoteButtons
        '
        Me.pgeVoteButtons.Controls.Add(Me.lblVoteSending)
        Me.pgeVoteButtons.Controls.Add(Me.cmdVoteAbstain)
        Me.pgeVoteButtons.Controls.Add(Me.cmdVoteYes)
        Me.pgeVoteButtons.Controls.Add(Me.cmdVoteNo)
        Me.pgeVoteButtons.Location = New System.Drawing.Point(0, 0)
        Me.pgeVoteButtons.Name = "pgeVoteButtons"
        Me.pgeVoteButtons.Size = New System.Drawing.Size(756, 46)
        '
        'lblVoteSending
        '
        Me.lblVoteSending.BackColor = System.Drawing.Color.Transparent
        Me.lblVoteSending.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoteSending.ForeColor = System.Drawing.Color.LightSlateGray
        Me.lblVoteSending.Image = My.Resources.Resources.Waiting_Medium
        Me.lblVoteSending.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVoteSending.Location = New System.Drawing.Point(217, 2)
        Me.lblVoteSending.Name = "lblVoteSending"
        Me.lblVoteSending.Size = New System.Drawing.Size(41, 46)
        Me.lblVoteSending.TabIndex = 7
        Me.lblVoteSending.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblVoteSending.Visible = False
        '
        'cmdVoteAbstain
        '
        Appearance369.ImageBackground = My.Resources.Resources.Voting_Buttons_Abstain
        Me.cmdVoteAbstain.Appearance = Appearance369
        Me.cmdVoteAbstain.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Appearance370.AlphaLevel = CType(255, Short)
        Appearance370.ImageBackground = My.Resources.Resources.Voting_Buttons_Abstain_Hover
        Me.cmdVoteAbstain.HotTrackAppearance = Appearance370
        Me.cmdVoteAbstain.Location = New System.Drawing.Point(562, 2)
        Me.cmdVoteAbstain.Name = "cmdVoteAbstain"
        Me.cmdVoteAbstain.ShowFocusRect = False
        Me.cmdVoteAbstain.ShowOutline = False
        Me.cmdVoteAbstain.Size = New System.Drawing.Size(125, 41)
        Me.cmdVoteAbstain.TabIndex = 11
        Me.cmdVoteAbstain.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.cmdVoteAbstain.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.cmdVoteAbstain.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdVoteAbstain.Visible = False
        '
        'cmdVoteYes
        '
        Appearance371.ImageBackground = My.Resources.Resources.Voting_Buttons_Yes
        Me.cmdVoteYes.Appearance = Appearance371
        Me.cmdVoteYes.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Appearance373.AlphaLevel = CType(255, Short)
        Appearance373.ImageBackground = My.Resources.Resources.Voting_Buttons_Yes_Hover
        Me.cmdVoteYes.HotTrackAppearance = Appearance373
        Me.cmdVoteYes.ImageSize = New System.Drawing.Size(32, 32)
        Me.cmdVoteYes.Location = New System.Drawing.Point(86, 2)
        Me.cmdVoteYes.Name = "cmdVoteYes"
        Me.cmdVoteYes.ShowFocusRect = False
        Me.cmdVoteYes.ShowOutline = False
        Me.cmdVoteYes.Size = New System.Drawing.Size(125, 41)
        Me.cmdVoteYes.TabIndex = 10
        Me.cmdVoteYes.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.cmdVoteYes.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.cmdVoteYes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdVoteYes.Visible = False
        '
        'cmdVoteNo
        '
        Appearance372.ImageBackground = My.Resources.Resources.Voting_Buttons_No
        Me.cmdVoteNo.Appearance = Appearance372
        Me.cmdVoteNo.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Appearance374.AlphaLevel = CType(255, Short)
        Appearance374.ImageBackground = My.Resources.Resources.Voting_Buttons_No_Hover
        Me.cmdVoteNo.HotTrackAppearance = Appearance374
        Me.cmdVoteNo.Location = New System.Drawing.Point(327, 2)
        Me.cmdVoteNo.Name = "cmdVoteNo"
        Me.cmdVoteNo.ShowFocusRect = False
        Me.cmdVoteNo.ShowOutline = False
        Me.cmdVoteNo.Size = New System.Drawing.Size(125, 41)
        Me.cmdVoteNo.TabIndex = 9
        Me.cmdVoteNo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.cmdVoteNo.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.cmdVoteNo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdVoteNo.Visible = False
        '
        'pgeVoteSummary
        '
        Me.pgeVoteSummary.Controls.Add(Me.lblVoteBarResult)
        Me.pgeVoteSummary.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeVoteSummary.Name = "pgeVoteSummary"
        Me.pgeVoteSummary.Size = New System.Drawing.Size(756, 46)
        '
        'lblVoteBarResult
        '
        Me.lblVoteBarResult.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVoteBarResult.BackColor = System.Drawing.Color.Transparent
        Me.lblVoteBarResult.Font = New System.Drawing.Font("Arial Rounded MT Bold", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoteBarResult.ForeColor = System.Drawing.Color.Green
        Me.lblVoteBarResult.Location = New System.Drawing.Point(0, 1)
        Me.lblVoteBarResult.Name = "lblVoteBarResult"
        Me.lblVoteBarResult.Size = New System.Drawing.Size(756, 45)
        Me.lblVoteBarResult.TabIndex = 30
        Me.lblVoteBarResult.Text = "PASS / FAIL"
        Me.lblVoteBarResult.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblVoteBarResult.Visible = False
        '
        'pgeVoteInfo
        '
        Me.pgeVoteInfo.Controls.Add(Me.lblVoteInfo)
        Me.pgeVoteInfo.Location = New System.Drawing.Point(0, 0)
        Me.pgeVoteInfo.Name = "pgeVoteInfo"
        Me.pgeVoteInfo.Size = New System.Drawing.Size(756, 31)
        '
        'lblVoteInfo
        '
        Appearance375.BackColor = System.Drawing.Color.Transparent
        Appearance375.TextHAlignAsString = "Center"
        Appearance375.TextVAlignAsString = "Top"
        Me.lblVoteInfo.Appearance = Appearance375
        Me.lblVoteInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVoteInfo.Font = New System.Drawing.Font("Verdana", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoteInfo.Location = New System.Drawing.Point(0, 0)
        Me.lblVoteInfo.Name = "lblVoteInfo"
        Me.lblVoteInfo.Padding = New System.Drawing.Size(4, 4)
        Me.lblVoteInfo.Size = New System.Drawing.Size(756, 31)
        Me.lblVoteInfo.TabIndex = 30
        Me.lblVoteInfo.Text = "Mover: Abraham Lincoln. Seconder: Bruce Wayne. 10 of 20 votes cast."
        Me.lblVoteInfo.UseMnemonic = False
        '
        'pgeResultsSummary
        '
        Me.pgeResultsSummary.Controls.Add(Me.lnkHideVoteBar)
        Me.pgeResultsSummary.Controls.Add(Me.pnlVoteCountContainer)
        Me.pgeResultsSummary.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeResultsSummary.Name = "pgeResultsSummary"
        Me.pgeResultsSummary.Size = New System.Drawing.Size(756, 31)
        '
        'lnkHideVoteBar
        '
        Me.lnkHideVoteBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkHideVoteBar.AutoSize = True
        Me.lnkHideVoteBar.BackColor = System.Drawing.Color.Transparent
        Me.lnkHideVoteBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkHideVoteBar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lnkHideVoteBar.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkHideVoteBar.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkHideVoteBar.Location = New System.Drawing.Point(702, 10)
        Me.lnkHideVoteBar.Name = "lnkHideVoteBar"
        Me.lnkHideVoteBar.Size = New System.Drawing.Size(52, 18)
        Me.lnkHideVoteBar.TabIndex = 8
        Me.lnkHideVoteBar.TabStop = True
        Me.lnkHideVoteBar.Text = "Close"
        Me.lnkHideVoteBar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlVoteCountContainer
        '
        Me.pnlVoteCountContainer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlVoteCountContainer.Controls.Add(Me.lblVoteBarYes)
        Me.pnlVoteCountContainer.Controls.Add(Me.lblVoteBarNo)
        Me.pnlVoteCountContainer.Controls.Add(Me.lblVoteBarAbs)
        Me.pnlVoteCountContainer.Location = New System.Drawing.Point(52, 3)
        Me.pnlVoteCountContainer.Name = "pnlVoteCountContainer"
        Me.pnlVoteCountContainer.Size = New System.Drawing.Size(650, 24)
        Me.pnlVoteCountContainer.TabIndex = 35
        '
        'lblVoteBarYes
        '
        Me.lblVoteBarYes.BackColor = System.Drawing.Color.Transparent
        Me.lblVoteBarYes.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoteBarYes.ForeColor = System.Drawing.Color.Green
        Me.lblVoteBarYes.Location = New System.Drawing.Point(0, 0)
        Me.lblVoteBarYes.Name = "lblVoteBarYes"
        Me.lblVoteBarYes.Size = New System.Drawing.Size(155, 24)
        Me.lblVoteBarYes.TabIndex = 31
        Me.lblVoteBarYes.Text = "YES"
        Me.lblVoteBarYes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVoteBarYes.Visible = False
        '
        'lblVoteBarNo
        '
        Me.lblVoteBarNo.BackColor = System.Drawing.Color.Transparent
        Me.lblVoteBarNo.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoteBarNo.ForeColor = System.Drawing.Color.DarkRed
        Me.lblVoteBarNo.Location = New System.Drawing.Point(183, 0)
        Me.lblVoteBarNo.Name = "lblVoteBarNo"
        Me.lblVoteBarNo.Size = New System.Drawing.Size(149, 24)
        Me.lblVoteBarNo.TabIndex = 32
        Me.lblVoteBarNo.Text = "NO"
        Me.lblVoteBarNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVoteBarNo.Visible = False
        '
        'lblVoteBarAbs
        '
        Me.lblVoteBarAbs.BackColor = System.Drawing.Color.Transparent
        Me.lblVoteBarAbs.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoteBarAbs.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblVoteBarAbs.Location = New System.Drawing.Point(372, 0)
        Me.lblVoteBarAbs.Name = "lblVoteBarAbs"
        Me.lblVoteBarAbs.Size = New System.Drawing.Size(191, 24)
        Me.lblVoteBarAbs.TabIndex = 33
        Me.lblVoteBarAbs.Text = "ABS"
        Me.lblVoteBarAbs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVoteBarAbs.Visible = False
        '
        'pgeLogin
        '
        Me.pgeLogin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pgeLogin.Controls.Add(Me.pnlLogin)
        Me.pgeLogin.Location = New System.Drawing.Point(0, 0)
        Me.pgeLogin.Name = "pgeLogin"
        Me.pgeLogin.Size = New System.Drawing.Size(1024, 768)
        '
        'pnlLogin
        '
        Appearance376.BackColor = System.Drawing.Color.White
        Appearance376.BackColor2 = System.Drawing.Color.LightSteelBlue
        Appearance376.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalUpwards
        Me.pnlLogin.Appearance = Appearance376
        Me.pnlLogin.AutoSize = True
        '
        'pnlLogin.ClientArea
        '
        Me.pnlLogin.ClientArea.Controls.Add(Me.cmdSettings)
        Me.pnlLogin.ClientArea.Controls.Add(Me.cmdExit)
        Me.pnlLogin.ClientArea.Controls.Add(Me.pnlVersionHolder)
        Me.pnlLogin.ClientArea.Controls.Add(Me.lnkUpdateAvailable)
        Me.pnlLogin.ClientArea.Controls.Add(Me.pbIQM2)
        Me.pnlLogin.ClientArea.Controls.Add(Me.pnlLoginCenter)
        Me.pnlLogin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLogin.Location = New System.Drawing.Point(0, 0)
        Me.pnlLogin.Name = "pnlLogin"
        Me.pnlLogin.Size = New System.Drawing.Size(1022, 766)
        Me.pnlLogin.TabIndex = 2
        '
        'cmdSettings
        '
        Me.cmdSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSettings.Location = New System.Drawing.Point(893, 656)
        Me.cmdSettings.Margin = New System.Windows.Forms.Padding(30)
        Me.cmdSettings.Name = "cmdSettings"
        Me.cmdSettings.Size = New System.Drawing.Size(100, 30)
        Me.cmdSettings.TabIndex = 12
        Me.cmdSettings.Text = "Settings"
        '
        'cmdExit
        '
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.Location = New System.Drawing.Point(893, 707)
        Me.cmdExit.Margin = New System.Windows.Forms.Padding(30)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(100, 30)
        Me.cmdExit.TabIndex = 5
        Me.cmdExit.Text = "Exit"
        '
        'pnlVersionHolder
        '
        Me.pnlVersionHolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlVersionHolder.Controls.Add(Me.lblVersion)
        Me.pnlVersionHolder.Location = New System.Drawing.Point(897, 3)
        Me.pnlVersionHolder.Name = "pnlVersionHolder"
        Me.pnlVersionHolder.Size = New System.Drawing.Size(120, 22)
        Me.pnlVersionHolder.TabIndex = 10
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVersion.ForeColor = System.Drawing.Color.LightSlateGray
        Me.lblVersion.Location = New System.Drawing.Point(0, 0)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(120, 22)
        Me.lblVersion.TabIndex = 7
        Me.lblVersion.Text = "v8.6.0.34"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkUpdateAvailable
        '
        Me.lnkUpdateAvailable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkUpdateAvailable.BackColor = System.Drawing.Color.Transparent
        Me.lnkUpdateAvailable.Image = CType(resources.GetObject("lnkUpdateAvailable.Image"), System.Drawing.Image)
        Me.lnkUpdateAvailable.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkUpdateAvailable.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkUpdateAvailable.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.lnkUpdateAvailable.Location = New System.Drawing.Point(900, 23)
        Me.lnkUpdateAvailable.Name = "lnkUpdateAvailable"
        Me.lnkUpdateAvailable.Size = New System.Drawing.Size(119, 22)
        Me.lnkUpdateAvailable.TabIndex = 9
        Me.lnkUpdateAvailable.TabStop = True
        Me.lnkUpdateAvailable.Text = "Update Available"
        Me.lnkUpdateAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lnkUpdateAvailable.UseMnemonic = False
        Me.lnkUpdateAvailable.Visible = False
        '
        'pbIQM2
        '
        Me.pbIQM2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbIQM2.BackColor = System.Drawing.Color.Transparent
        Me.pbIQM2.BorderShadowColor = System.Drawing.Color.Empty
        Me.pbIQM2.Image = CType(resources.GetObject("pbIQM2.Image"), Object)
        Me.pbIQM2.Location = New System.Drawing.Point(4, 665)
        Me.pbIQM2.Name = "pbIQM2"
        Me.pbIQM2.Size = New System.Drawing.Size(226, 86)
        Me.pbIQM2.TabIndex = 6
        '
        'pnlLoginCenter
        '
        Me.pnlLoginCenter.AutoSize = True
        Me.pnlLoginCenter.BackColor = System.Drawing.Color.Transparent
        Me.pnlLoginCenter.Controls.Add(Me.TableLayoutPanel1)
        Me.pnlLoginCenter.Controls.Add(Me.lblServerDescription)
        Me.pnlLoginCenter.Controls.Add(Me.lblLoginWait)
        Me.pnlLoginCenter.Controls.Add(Me.lblLoginError)
        Me.pnlLoginCenter.Controls.Add(Me.cmdLogin)
        Me.pnlLoginCenter.Controls.Add(Me.pbLogo)
        Me.pnlLoginCenter.Location = New System.Drawing.Point(196, 58)
        Me.pnlLoginCenter.Name = "pnlLoginCenter"
        Me.pnlLoginCenter.Size = New System.Drawing.Size(631, 705)
        Me.pnlLoginCenter.TabIndex = 2
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.Controls.Add(Me.lblUserName, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cboUserName, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblPassword, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtPassword, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblServer, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cboServer, 0, 5)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(194, 126)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(350, 346)
        Me.TableLayoutPanel1.TabIndex = 13
        '
        'lblUserName
        '
        Me.lblUserName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Appearance377.FontData.Name = "Trebuchet MS"
        Appearance377.FontData.SizeInPoints = 14.0!
        Appearance377.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblUserName.Appearance = Appearance377
        Me.lblUserName.AutoSize = True
        Me.lblUserName.Location = New System.Drawing.Point(3, 3)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(107, 25)
        Me.lblUserName.TabIndex = 6
        Me.lblUserName.Text = "User Name:"
        '
        'cboUserName
        '
        Me.cboUserName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Appearance379.BackColor = System.Drawing.Color.Transparent
        Appearance379.FontData.SizeInPoints = 12.0!
        Me.cboUserName.Appearance = Appearance379
        Me.cboUserName.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.cboUserName.BackColor = System.Drawing.Color.Transparent
        Me.cboUserName.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cboUserName.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Never
        Me.cboUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUserName.Location = New System.Drawing.Point(3, 34)
        Me.cboUserName.Name = "cboUserName"
        Me.cboUserName.NullText = "Please Select Your Name"
        Appearance380.ForeColor = System.Drawing.Color.Gray
        Me.cboUserName.NullTextAppearance = Appearance380
        Me.cboUserName.Size = New System.Drawing.Size(246, 28)
        Me.cboUserName.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboUserName.TabIndex = 1
        Me.Validator.GetValidationSettings(Me.cboUserName).IsRequired = True
        Me.Validator.GetValidationSettings(Me.cboUserName).ValidationGroupKey = "Login"
        Me.Validator.GetValidationSettings(Me.cboUserName).ValidationTrigger = Infragistics.Win.Misc.ValidationTrigger.Validating
        '
        'lblPassword
        '
        Me.lblPassword.Anchor = System.Windows.Forms.AnchorStyles.Left
        Appearance381.FontData.Name = "Trebuchet MS"
        Appearance381.FontData.SizeInPoints = 14.0!
        Appearance381.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblPassword.Appearance = Appearance381
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(3, 68)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(93, 25)
        Me.lblPassword.TabIndex = 7
        Me.lblPassword.Text = "Password:"
        '
        'txtPassword
        '
        Me.txtPassword.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(3, 99)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword.Size = New System.Drawing.Size(246, 32)
        Me.txtPassword.TabIndex = 2
        Me.Validator.GetValidationSettings(Me.txtPassword).ValidationTrigger = Infragistics.Win.Misc.ValidationTrigger.Validating
        '
        'lblServer
        '
        Me.lblServer.Anchor = System.Windows.Forms.AnchorStyles.Left
        Appearance378.FontData.Name = "Trebuchet MS"
        Appearance378.FontData.SizeInPoints = 10.0!
        Appearance378.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblServer.Appearance = Appearance378
        Me.lblServer.Location = New System.Drawing.Point(3, 137)
        Me.lblServer.Name = "lblServer"
        Me.lblServer.Size = New System.Drawing.Size(73, 26)
        Me.lblServer.TabIndex = 11
        Me.lblServer.Text = "Server:"
        '
        'cboServer
        '
        Me.cboServer.Anchor = System.Windows.Forms.AnchorStyles.Left
        Appearance382.BackColor = System.Drawing.Color.Transparent
        Appearance382.FontData.SizeInPoints = 10.0!
        Appearance382.ForeColor = System.Drawing.Color.Gray
        Me.cboServer.Appearance = Appearance382
        Me.cboServer.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.cboServer.BackColor = System.Drawing.Color.Transparent
        Me.cboServer.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cboServer.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Never
        Me.cboServer.Location = New System.Drawing.Point(3, 244)
        Me.cboServer.Name = "cboServer"
        Me.cboServer.NullText = "Select or Enter Server"
        Me.cboServer.Size = New System.Drawing.Size(246, 24)
        Me.cboServer.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboServer.TabIndex = 3
        Me.Validator.GetValidationSettings(Me.cboServer).IsRequired = True
        Me.Validator.GetValidationSettings(Me.cboServer).ValidationGroupKey = "Login"
        Me.Validator.GetValidationSettings(Me.cboServer).ValidationTrigger = Infragistics.Win.Misc.ValidationTrigger.Validating
        '
        'lblServerDescription
        '
        Appearance386.FontData.Name = "Verdana"
        Appearance386.FontData.SizeInPoints = 10.0!
        Appearance386.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Appearance386.TextHAlignAsString = "Center"
        Appearance386.TextVAlignAsString = "Middle"
        Me.lblServerDescription.Appearance = Appearance386
        Me.lblServerDescription.Location = New System.Drawing.Point(7, 478)
        Me.lblServerDescription.Name = "lblServerDescription"
        Me.lblServerDescription.Size = New System.Drawing.Size(621, 41)
        Me.lblServerDescription.TabIndex = 12
        '
        'lblLoginWait
        '
        Me.lblLoginWait.BackColor = System.Drawing.Color.Transparent
        Me.lblLoginWait.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoginWait.ForeColor = System.Drawing.Color.LightSlateGray
        Me.lblLoginWait.Image = My.Resources.Resources.Waiting_Medium
        Me.lblLoginWait.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLoginWait.Location = New System.Drawing.Point(239, 607)
        Me.lblLoginWait.Name = "lblLoginWait"
        Me.lblLoginWait.Size = New System.Drawing.Size(151, 39)
        Me.lblLoginWait.TabIndex = 9
        Me.lblLoginWait.Text = "Signing In..."
        Me.lblLoginWait.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblLoginWait.Visible = False
        '
        'lblLoginError
        '
        Me.lblLoginError.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoginError.ForeColor = System.Drawing.Color.Firebrick
        Me.lblLoginError.Location = New System.Drawing.Point(3, 602)
        Me.lblLoginError.Name = "lblLoginError"
        Me.lblLoginError.Size = New System.Drawing.Size(625, 66)
        Me.lblLoginError.TabIndex = 8
        Me.lblLoginError.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdLogin
        '
        Me.cmdLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLogin.Location = New System.Drawing.Point(227, 525)
        Me.cmdLogin.Name = "cmdLogin"
        Me.cmdLogin.Size = New System.Drawing.Size(175, 53)
        Me.cmdLogin.TabIndex = 4
        Me.cmdLogin.Text = "Connect"
        '
        'pbLogo
        '
        Me.pbLogo.BorderShadowColor = System.Drawing.Color.Empty
        Me.pbLogo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pbLogo.Image = CType(resources.GetObject("pbLogo.Image"), Object)
        Me.pbLogo.Location = New System.Drawing.Point(0, 0)
        Me.pbLogo.Name = "pbLogo"
        Me.pbLogo.Size = New System.Drawing.Size(631, 112)
        Me.pbLogo.TabIndex = 5
        '
        'pgeMainUI
        '
        Me.pgeMainUI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pgeMainUI.Controls.Add(Me.pgeMainUI_Fill_Panel)
        Me.pgeMainUI.Controls.Add(Me._pgeMainUI_Toolbars_Dock_Area_Left)
        Me.pgeMainUI.Controls.Add(Me._pgeMainUI_Toolbars_Dock_Area_Right)
        Me.pgeMainUI.Controls.Add(Me._pgeMainUI_Toolbars_Dock_Area_Top)
        Me.pgeMainUI.Controls.Add(Me._pgeMainUI_Toolbars_Dock_Area_Bottom)
        Me.pgeMainUI.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeMainUI.Name = "pgeMainUI"
        Me.pgeMainUI.Size = New System.Drawing.Size(1024, 768)
        '
        'pgeMainUI_Fill_Panel
        '
        '
        'pgeMainUI_Fill_Panel.ClientArea
        '
        Me.pgeMainUI_Fill_Panel.ClientArea.Controls.Add(Me.splitMain)
        Me.pgeMainUI_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.pgeMainUI_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pgeMainUI_Fill_Panel.Location = New System.Drawing.Point(0, 82)
        Me.pgeMainUI_Fill_Panel.Name = "pgeMainUI_Fill_Panel"
        Me.pgeMainUI_Fill_Panel.Size = New System.Drawing.Size(1022, 684)
        Me.pgeMainUI_Fill_Panel.TabIndex = 0
        '
        'splitMain
        '
        Me.splitMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.splitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitMain.Location = New System.Drawing.Point(0, 0)
        Me.splitMain.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.splitMain.Name = "splitMain"
        '
        'splitMain.Panel1
        '
        Me.splitMain.Panel1.Controls.Add(Me.splitLeft)
        '
        'splitMain.Panel2
        '
        Me.splitMain.Panel2.Controls.Add(Me.splitRight)
        Me.splitMain.Size = New System.Drawing.Size(1022, 684)
        Me.splitMain.SplitterDistance = 264
        Me.splitMain.SplitterWidth = 2
        Me.splitMain.TabIndex = 0
        Me.splitMain.TabStop = False
        '
        'splitLeft
        '
        Me.splitLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitLeft.Location = New System.Drawing.Point(0, 0)
        Me.splitLeft.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.splitLeft.Name = "splitLeft"
        Me.splitLeft.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitLeft.Panel1
        '
        Me.splitLeft.Panel1.Controls.Add(Me.tabSmallView)
        '
        'splitLeft.Panel2
        '
        Me.splitLeft.Panel2.Controls.Add(Me.splitLeftBottom)
        Me.splitLeft.Size = New System.Drawing.Size(264, 684)
        Me.splitLeft.SplitterDistance = 94
        Me.splitLeft.SplitterWidth = 2
        Me.splitLeft.TabIndex = 0
        Me.splitLeft.TabStop = False
        '
        'tabSmallView
        '
        Me.tabSmallView.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.tabSmallView.Controls.Add(Me.pgeNotes)
        Me.tabSmallView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSmallView.Location = New System.Drawing.Point(0, 0)
        Me.tabSmallView.Name = "tabSmallView"
        Me.tabSmallView.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.tabSmallView.Size = New System.Drawing.Size(264, 94)
        Me.tabSmallView.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Dot
        Me.tabSmallView.TabIndex = 0
        Appearance385.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance385.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance385.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        UltraTab18.Appearance = Appearance385
        UltraTab18.TabPage = Me.pgeNotes
        UltraTab18.Text = "tab1"
        Me.tabSmallView.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab18})
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(264, 94)
        '
        'splitLeftBottom
        '
        Me.splitLeftBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitLeftBottom.Location = New System.Drawing.Point(0, 0)
        Me.splitLeftBottom.Name = "splitLeftBottom"
        Me.splitLeftBottom.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitLeftBottom.Panel1
        '
        Me.splitLeftBottom.Panel1.Controls.Add(Me.lstOnline)
        Me.splitLeftBottom.Panel1.Controls.Add(Me.lblOnline)
        '
        'splitLeftBottom.Panel2
        '
        Me.splitLeftBottom.Panel2.Controls.Add(Me.treeMain)
        Me.splitLeftBottom.Panel2.Controls.Add(Me.pnlAgendaHeader)
        Me.splitLeftBottom.Size = New System.Drawing.Size(264, 588)
        Me.splitLeftBottom.SplitterDistance = 168
        Me.splitLeftBottom.SplitterWidth = 2
        Me.splitLeftBottom.TabIndex = 1
        '
        'lstOnline
        '
        Me.lstOnline.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.lstOnline.Dock = System.Windows.Forms.DockStyle.Fill
        UltraListViewItem35.Key = "1"
        UltraListViewItem36.Key = "2"
        UltraListViewItem37.Key = "3"
        Me.lstOnline.Items.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewItem() {UltraListViewItem35, UltraListViewItem36, UltraListViewItem37})
        Me.lstOnline.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.lstOnline.ItemSettings.DefaultImage = CType(resources.GetObject("lstOnline.ItemSettings.DefaultImage"), System.Drawing.Image)
        Me.lstOnline.ItemSettings.SelectionType = Infragistics.Win.UltraWinListView.SelectionType.None
        Me.lstOnline.Location = New System.Drawing.Point(0, 29)
        Me.lstOnline.MainColumn.AutoSizeMode = Infragistics.Win.UltraWinListView.ColumnAutoSizeMode.HeaderAndCellContents
        Me.lstOnline.MainColumn.DataType = GetType(String)
        Me.lstOnline.MainColumn.Key = "User"
        Me.lstOnline.MainColumn.ShowSortIndicators = Infragistics.Win.DefaultableBoolean.[False]
        Me.lstOnline.Name = "lstOnline"
        Me.lstOnline.Size = New System.Drawing.Size(264, 139)
        SubItemColumn4.Key = "Status"
        SubItemColumn4.Width = 30
        SubItemColumn5.DataType = GetType(String)
        SubItemColumn5.Key = "Type"
        SubItemColumn5.Text = "Type"
        SubItemColumn5.VisibleInDetailsView = Infragistics.Win.DefaultableBoolean.[False]
        SubItemColumn5.VisibleInTilesView = Infragistics.Win.DefaultableBoolean.[False]
        SubItemColumn5.VisibleInToolTip = Infragistics.Win.DefaultableBoolean.[False]
        Me.lstOnline.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {SubItemColumn4, SubItemColumn5})
        Me.lstOnline.TabIndex = 0
        Me.lstOnline.Text = "Online"
        Me.lstOnline.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.List
        Me.lstOnline.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.HeaderAndCellContents
        Me.lstOnline.ViewSettingsDetails.ColumnsShowSortIndicators = False
        Me.lstOnline.ViewSettingsDetails.FullRowSelect = True
        Me.lstOnline.ViewSettingsList.MultiColumn = False
        '
        'lblOnline
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.Transparent
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ReflectionPlanar
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.ForeColor = System.Drawing.Color.SlateGray
        Appearance6.TextVAlignAsString = "Middle"
        Me.lblOnline.Appearance = Appearance6
        Me.lblOnline.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblOnline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOnline.InnerBorderPadding = New System.Drawing.Size(8, 2)
        Me.lblOnline.Location = New System.Drawing.Point(0, 0)
        Me.lblOnline.Name = "lblOnline"
        Me.lblOnline.Size = New System.Drawing.Size(264, 29)
        Me.lblOnline.TabIndex = 2
        Me.lblOnline.Text = "Online"
        '
        'treeMain
        '
        Me.treeMain.BackColor = System.Drawing.Color.White
        Me.treeMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeMain.HideScrollbar = CType(True, Object)
        Me.treeMain.Location = New System.Drawing.Point(0, 28)
        Me.treeMain.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.treeMain.Name = "treeMain"
        Me.treeMain.ScrollValue = 0
        Me.treeMain.Size = New System.Drawing.Size(264, 390)
        Me.treeMain.TabIndex = 2
        '
        'pnlAgendaHeader
        '
        Me.pnlAgendaHeader.BackColor = System.Drawing.Color.Transparent
        Me.pnlAgendaHeader.Controls.Add(Me.lblGotoCurrent)
        Me.pnlAgendaHeader.Controls.Add(Me.lblAgenda)
        Me.pnlAgendaHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAgendaHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlAgendaHeader.Name = "pnlAgendaHeader"
        Me.pnlAgendaHeader.Size = New System.Drawing.Size(264, 28)
        Me.pnlAgendaHeader.TabIndex = 4
        '
        'lblGotoCurrent
        '
        Me.lblGotoCurrent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.Transparent
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.ReflectionPlanar
        Appearance34.FontData.BoldAsString = "True"
        Appearance34.FontData.UnderlineAsString = "False"
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Appearance34.TextHAlignAsString = "Right"
        Appearance34.TextTrimming = Infragistics.Win.TextTrimming.None
        Appearance34.TextVAlignAsString = "Middle"
        Me.lblGotoCurrent.Appearance = Appearance34
        Me.lblGotoCurrent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGotoCurrent.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGotoCurrent.Location = New System.Drawing.Point(97, -1)
        Me.lblGotoCurrent.Margin = New System.Windows.Forms.Padding(0)
        Me.lblGotoCurrent.Name = "lblGotoCurrent"
        Me.lblGotoCurrent.Size = New System.Drawing.Size(165, 28)
        Me.lblGotoCurrent.TabIndex = 2
        Me.lblGotoCurrent.Text = "Go to Current"
        Me.lblGotoCurrent.Visible = False
        '
        'lblAgenda
        '
        Me.lblAgenda.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance450.BackColor = System.Drawing.Color.White
        Appearance450.BackColor2 = System.Drawing.Color.Transparent
        Appearance450.BackGradientStyle = Infragistics.Win.GradientStyle.ReflectionPlanar
        Appearance450.FontData.BoldAsString = "True"
        Appearance450.ForeColor = System.Drawing.Color.SlateGray
        Appearance450.TextVAlignAsString = "Middle"
        Me.lblAgenda.Appearance = Appearance450
        Me.lblAgenda.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgenda.InnerBorderPadding = New System.Drawing.Size(8, 2)
        Me.lblAgenda.Location = New System.Drawing.Point(0, 0)
        Me.lblAgenda.Name = "lblAgenda"
        Me.lblAgenda.Size = New System.Drawing.Size(264, 28)
        Me.lblAgenda.TabIndex = 1
        Me.lblAgenda.Text = "Agenda"
        '
        'splitRight
        '
        Me.splitRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitRight.Location = New System.Drawing.Point(0, 0)
        Me.splitRight.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.splitRight.Name = "splitRight"
        Me.splitRight.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitRight.Panel1
        '
        Me.splitRight.Panel1.Controls.Add(Me.tabDetail)
        Me.splitRight.Panel1.Controls.Add(Me.pnlVoteBar)
        Me.splitRight.Panel1.Controls.Add(Me.pnlTopSlidedown)
        '
        'splitRight.Panel2
        '
        Me.splitRight.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.splitRight.Panel2Collapsed = True
        Me.splitRight.Size = New System.Drawing.Size(756, 684)
        Me.splitRight.SplitterDistance = 555
        Me.splitRight.SplitterWidth = 2
        Me.splitRight.TabIndex = 1
        Me.splitRight.TabStop = False
        '
        'tabDetail
        '
        Me.tabDetail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance46.BackColor = System.Drawing.Color.White
        Appearance46.BackColor2 = System.Drawing.Color.LightSteelBlue
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalUpwards
        Me.tabDetail.Appearance = Appearance46
        Me.tabDetail.Controls.Add(Me.pgeSpeakerQueue)
        Me.tabDetail.Controls.Add(Me.pgeHome)
        Me.tabDetail.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tabDetail.Controls.Add(Me.pgeAgenda)
        Me.tabDetail.Controls.Add(Me.pgeVideo)
        Me.tabDetail.Controls.Add(Me.pgeWeb)
        Me.tabDetail.Controls.Add(Me.pgeSocial)
        Me.tabDetail.Controls.Add(Me.pgeItem)
        Me.tabDetail.Controls.Add(Me.pgeResults)
        Me.tabDetail.Controls.Add(Me.pgeFiles)
        Me.tabDetail.Location = New System.Drawing.Point(0, 195)
        Me.tabDetail.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabDetail.Name = "tabDetail"
        Me.tabDetail.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tabDetail.Size = New System.Drawing.Size(756, 480)
        Me.tabDetail.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Dot
        Me.tabDetail.TabIndex = 0
        UltraTab19.Key = "Home"
        UltraTab19.TabPage = Me.pgeHome
        UltraTab19.Text = "Home"
        UltraTab20.Key = "Files"
        UltraTab20.TabPage = Me.pgeFiles
        UltraTab20.Text = "Files"
        UltraTab21.Key = "Agenda"
        UltraTab21.TabPage = Me.pgeAgenda
        UltraTab21.Text = "Agenda"
        UltraTab22.Key = "Item"
        UltraTab22.TabPage = Me.pgeItem
        UltraTab22.Text = "Item"
        UltraTab23.Key = "Web"
        UltraTab23.TabPage = Me.pgeWeb
        UltraTab23.Text = "Web"
        Appearance547.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance547.BackGradientStyle = Infragistics.Win.GradientStyle.None
        UltraTab24.Appearance = Appearance547
        UltraTab24.Key = "Video"
        UltraTab24.TabPage = Me.pgeVideo
        UltraTab24.Text = "Video"
        UltraTab25.Key = "Discuss"
        UltraTab25.TabPage = Me.pgeSocial
        UltraTab25.Text = "Discuss"
        UltraTab26.Key = "Results"
        UltraTab26.TabPage = Me.pgeResults
        UltraTab26.Text = "Results"
        UltraTab27.Key = "SpeakerQueue"
        UltraTab27.TabPage = Me.pgeSpeakerQueue
        UltraTab27.Text = "Speaker Queue"
        Me.tabDetail.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab19, UltraTab20, UltraTab21, UltraTab22, UltraTab23, UltraTab24, UltraTab25, UltraTab26, UltraTab27})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(756, 480)
        '
        'pnlVoteBar
        '
        Me.pnlVoteBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance598.BackColor = System.Drawing.Color.MintCream
        Appearance598.BackColor2 = System.Drawing.Color.LightSteelBlue
        Appearance598.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.pnlVoteBar.Appearance = Appearance598
        '
        'pnlVoteBar.ClientArea
        '
        Me.pnlVoteBar.ClientArea.Controls.Add(Me.tabVoteBar)
        Me.pnlVoteBar.ClientArea.Controls.Add(Me.lblVoteBarTitle)
        Me.pnlVoteBar.ClientArea.Controls.Add(Me.pnlVoteBarBottom)
        Me.pnlVoteBar.ClientArea.Controls.Add(Me.pnlVoteBarBottomExtra)
        Me.pnlVoteBar.Location = New System.Drawing.Point(0, 45)
        Me.pnlVoteBar.Name = "pnlVoteBar"
        Me.pnlVoteBar.Size = New System.Drawing.Size(756, 149)
        Me.pnlVoteBar.TabIndex = 2
        Me.pnlVoteBar.Visible = False
        '
        'tabVoteBar
        '
        Appearance601.BackColor = System.Drawing.Color.Transparent
        Me.tabVoteBar.Appearance = Appearance601
        Me.tabVoteBar.Controls.Add(Me.pgeVoteButtons)
        Me.tabVoteBar.Controls.Add(Me.UltraTabSharedControlsPage6)
        Me.tabVoteBar.Controls.Add(Me.pgeVoteSummary)
        Me.tabVoteBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabVoteBar.Location = New System.Drawing.Point(0, 35)
        Me.tabVoteBar.Name = "tabVoteBar"
        Me.tabVoteBar.SharedControlsPage = Me.UltraTabSharedControlsPage6
        Me.tabVoteBar.Size = New System.Drawing.Size(756, 46)
        Me.tabVoteBar.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Dot
        Me.tabVoteBar.TabIndex = 30
        UltraTab28.TabPage = Me.pgeVoteButtons
        UltraTab28.Text = "tab1"
        UltraTab29.TabPage = Me.pgeVoteSummary
        UltraTab29.Text = "tab2"
        Me.tabVoteBar.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab28, UltraTab29})
        '
        'UltraTabSharedControlsPage6
        '
        Me.UltraTabSharedControlsPage6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage6.Name = "UltraTabSharedControlsPage6"
        Me.UltraTabSharedControlsPage6.Size = New System.Drawing.Size(756, 46)
        '
        'lblVoteBarTitle
        '
        Appearance599.BackColor = System.Drawing.Color.Transparent
        Appearance599.TextHAlignAsString = "Center"
        Appearance599.TextVAlignAsString = "Middle"
        Me.lblVoteBarTitle.Appearance = Appearance599
        Me.lblVoteBarTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblVoteBarTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoteBarTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblVoteBarTitle.Name = "lblVoteBarTitle"
        Me.lblVoteBarTitle.Padding = New System.Drawing.Size(4, 4)
        Me.lblVoteBarTitle.Size = New System.Drawing.Size(756, 35)
        Me.lblVoteBarTitle.TabIndex = 31
        Me.lblVoteBarTitle.Text = "Item III.3.A Title"
        Me.lblVoteBarTitle.UseMnemonic = False
        Me.lblVoteBarTitle.WrapText = False
        '
        'pnlVoteBarBottom
        '
        Me.pnlVoteBarBottom.BackColor = System.Drawing.Color.Transparent
        Me.pnlVoteBarBottom.Controls.Add(Me.tabVoteBarInfo)
        Me.pnlVoteBarBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlVoteBarBottom.Location = New System.Drawing.Point(0, 81)
        Me.pnlVoteBarBottom.Name = "pnlVoteBarBottom"
        Me.pnlVoteBarBottom.Size = New System.Drawing.Size(756, 31)
        Me.pnlVoteBarBottom.TabIndex = 35
        '
        'tabVoteBarInfo
        '
        Me.tabVoteBarInfo.Controls.Add(Me.UltraTabSharedControlsPage7)
        Me.tabVoteBarInfo.Controls.Add(Me.pgeVoteInfo)
        Me.tabVoteBarInfo.Controls.Add(Me.pgeResultsSummary)
        Me.tabVoteBarInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabVoteBarInfo.Location = New System.Drawing.Point(0, 0)
        Me.tabVoteBarInfo.Name = "tabVoteBarInfo"
        Me.tabVoteBarInfo.SharedControlsPage = Me.UltraTabSharedControlsPage7
        Me.tabVoteBarInfo.Size = New System.Drawing.Size(756, 31)
        Me.tabVoteBarInfo.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Dot
        Me.tabVoteBarInfo.TabIndex = 32
        UltraTab30.TabPage = Me.pgeVoteInfo
        UltraTab30.Text = "tab1"
        UltraTab31.TabPage = Me.pgeResultsSummary
        UltraTab31.Text = "tab2"
        Me.tabVoteBarInfo.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab30, UltraTab31})
        '
        'UltraTabSharedControlsPage7
        '
        Me.UltraTabSharedControlsPage7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage7.Name = "UltraTabSharedControlsPage7"
        Me.UltraTabSharedControlsPage7.Size = New System.Drawing.Size(756, 31)
        '
        'pnlVoteBarBottomExtra
        '
        Me.pnlVoteBarBottomExtra.BackColor = System.Drawing.Color.Transparent
        Me.pnlVoteBarBottomExtra.Controls.Add(Me.pnlVoteExtraDivider)
        Me.pnlVoteBarBottomExtra.Controls.Add(Me.lblWaitingOn)
        Me.pnlVoteBarBottomExtra.Controls.Add(Me.pnlEndVote)
        Me.pnlVoteBarBottomExtra.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlVoteBarBottomExtra.Location = New System.Drawing.Point(0, 112)
        Me.pnlVoteBarBottomExtra.Name = "pnlVoteBarBottomExtra"
        Me.pnlVoteBarBottomExtra.Size = New System.Drawing.Size(756, 37)
        Me.pnlVoteBarBottomExtra.TabIndex = 12
        '
        'pnlVoteExtraDivider
        '
        Me.pnlVoteExtraDivider.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlVoteExtraDivider.BackColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.pnlVoteExtraDivider.Location = New System.Drawing.Point(4, 0)
        Me.pnlVoteExtraDivider.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlVoteExtraDivider.Name = "pnlVoteExtraDivider"
        Me.pnlVoteExtraDivider.Size = New System.Drawing.Size(748, 1)
        Me.pnlVoteExtraDivider.TabIndex = 32
        '
        'lblWaitingOn
        '
        Me.lblWaitingOn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance600.BackColor = System.Drawing.Color.Transparent
        Appearance600.TextHAlignAsString = "Left"
        Appearance600.TextVAlignAsString = "Middle"
        Me.lblWaitingOn.Appearance = Appearance600
        Me.lblWaitingOn.Font = New System.Drawing.Font("Verdana", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWaitingOn.Location = New System.Drawing.Point(0, 0)
        Me.lblWaitingOn.Name = "lblWaitingOn"
        Me.lblWaitingOn.Padding = New System.Drawing.Size(4, 4)
        Me.lblWaitingOn.Size = New System.Drawing.Size(677, 37)
        Me.lblWaitingOn.TabIndex = 31
        Me.lblWaitingOn.Text = "Waiting on...."
        Me.lblWaitingOn.UseMnemonic = False
        Me.lblWaitingOn.WrapText = False
        '
        'pnlEndVote
        '
        Me.pnlEndVote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlEndVote.BackColor = System.Drawing.Color.Transparent
        Me.pnlEndVote.Controls.Add(Me.btnEndVote)
        Me.pnlEndVote.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.pnlEndVote.Location = New System.Drawing.Point(676, 1)
        Me.pnlEndVote.Name = "pnlEndVote"
        Me.pnlEndVote.Size = New System.Drawing.Size(78, 35)
        Me.pnlEndVote.TabIndex = 21
        Me.pnlEndVote.Visible = False
        '
        'btnEndVote
        '
        Appearance602.ImageBackground = CType(resources.GetObject("Appearance4.ImageBackground"), System.Drawing.Image)
        Me.btnEndVote.Appearance = Appearance602
        Me.btnEndVote.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnEndVote.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance603.AlphaLevel = CType(255, Short)
        Appearance603.ImageBackground = CType(resources.GetObject("Appearance5.ImageBackground"), System.Drawing.Image)
        Me.btnEndVote.HotTrackAppearance = Appearance603
        Me.btnEndVote.Location = New System.Drawing.Point(12, 3)
        Me.btnEndVote.Name = "btnEndVote"
        Me.btnEndVote.ShowFocusRect = False
        Me.btnEndVote.ShowOutline = False
        Me.btnEndVote.Size = New System.Drawing.Size(64, 32)
        Me.btnEndVote.TabIndex = 12
        Me.btnEndVote.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnEndVote.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnEndVote.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pnlTopSlidedown
        '
        Me.pnlTopSlidedown.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance604.BackColor = System.Drawing.Color.MintCream
        Appearance604.BackColor2 = System.Drawing.Color.Gold
        Appearance604.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.pnlTopSlidedown.Appearance = Appearance604
        '
        'pnlTopSlidedown.ClientArea
        '
        Me.pnlTopSlidedown.ClientArea.Controls.Add(Me.cmdSpeakerQueueCancel)
        Me.pnlTopSlidedown.ClientArea.Controls.Add(Me.lblSlidedownMessage)
        Me.pnlTopSlidedown.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopSlidedown.Name = "pnlTopSlidedown"
        Me.pnlTopSlidedown.Size = New System.Drawing.Size(756, 45)
        Me.pnlTopSlidedown.TabIndex = 1
        '
        'cmdSpeakerQueueCancel
        '
        Me.cmdSpeakerQueueCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance605.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmdSpeakerQueueCancel.Appearance = Appearance605
        Me.cmdSpeakerQueueCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpeakerQueueCancel.Location = New System.Drawing.Point(629, 6)
        Me.cmdSpeakerQueueCancel.Name = "cmdSpeakerQueueCancel"
        Me.cmdSpeakerQueueCancel.Size = New System.Drawing.Size(115, 34)
        Me.cmdSpeakerQueueCancel.TabIndex = 6
        Me.cmdSpeakerQueueCancel.Text = "Never mind"
        Me.cmdSpeakerQueueCancel.UseAppStyling = False
        Me.cmdSpeakerQueueCancel.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSlidedownMessage
        '
        Me.lblSlidedownMessage.AutoSize = True
        Me.lblSlidedownMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblSlidedownMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlidedownMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSlidedownMessage.Location = New System.Drawing.Point(4, 9)
        Me.lblSlidedownMessage.Name = "lblSlidedownMessage"
        Me.lblSlidedownMessage.Size = New System.Drawing.Size(207, 24)
        Me.lblSlidedownMessage.TabIndex = 1
        Me.lblSlidedownMessage.Text = "A message will be here"
        '
        '_pgeMainUI_Toolbars_Dock_Area_Left
        '
        Me._pgeMainUI_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._pgeMainUI_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._pgeMainUI_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._pgeMainUI_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._pgeMainUI_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 82)
        Me._pgeMainUI_Toolbars_Dock_Area_Left.Name = "_pgeMainUI_Toolbars_Dock_Area_Left"
        Me._pgeMainUI_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 684)
        Me._pgeMainUI_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbMain
        '
        'tbMain
        '
        Me.tbMain.AlwaysShowMenusExpanded = Infragistics.Win.DefaultableBoolean.[True]
        Appearance606.FontData.Name = "Verdana"
        Appearance606.FontData.SizeInPoints = 10.0!
        Appearance606.TextTrimming = Infragistics.Win.TextTrimming.None
        Me.tbMain.Appearance = Appearance606
        Me.tbMain.DesignerFlags = 0
        Me.tbMain.DockWithinContainer = Me.pgeMainUI
        Me.tbMain.ImageSizeLarge = New System.Drawing.Size(48, 48)
        Me.tbMain.LockToolbars = True
        Me.tbMain.MdiMergeable = False
        Me.tbMain.MenuAnimationStyle = Infragistics.Win.UltraWinToolbars.MenuAnimationStyle.Unfold
        Appearance607.FontData.SizeInPoints = 12.0!
        Me.tbMain.MenuSettings.ToolAppearance = Appearance607
        OptionSet5.AllowAllUp = False
        Me.tbMain.OptionSets.Add(OptionSet1)
        Me.tbMain.OptionSets.Add(OptionSet2)
        Me.tbMain.OptionSets.Add(OptionSet3)
        Me.tbMain.OptionSets.Add(OptionSet4)
        Me.tbMain.OptionSets.Add(OptionSet5)
        Me.tbMain.ShowFullMenusDelay = 500
        Me.tbMain.ShowMenuShadows = Infragistics.Win.DefaultableBoolean.[True]
        Me.tbMain.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        StateButtonTool4.Checked = True
        StateButtonTool4.InstanceProps.IsFirstInGroup = True
        StateButtonTool19.Checked = True
        ButtonTool17.InstanceProps.IsFirstInGroup = True
        StateButtonTool16.InstanceProps.IsFirstInGroup = True
        StateButtonTool22.InstanceProps.IsFirstInGroup = True
        StateButtonTool25.InstanceProps.IsFirstInGroup = True
        LabelTool8.InstanceProps.Width = 57
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool7, ButtonTool14, ButtonTool15, StateButtonTool4, StateButtonTool14, StateButtonTool19, ButtonTool17, StateButtonTool16, StateButtonTool22, PopupMenuTool1, StateButtonTool24, StateButtonTool25, StateButtonTool26, StateButtonTool28, StateButtonTool6, StateButtonTool7, StateButtonTool30, ButtonTool19, PopupMenuTool3, LabelTool8, LabelTool10})
        UltraToolbar1.Settings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.Bottom
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        UltraToolbar1.Settings.UseLargeImages = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Text = "Main Toolbar"
        Me.tbMain.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.tbMain.ToolbarSettings.PaddingBottom = 4
        Me.tbMain.ToolbarSettings.PaddingTop = 4
        Me.tbMain.ToolbarSettings.ToolSpacing = 8
        Appearance474.Image = resources.GetObject("Appearance29.Image")
        ButtonTool1.SharedPropsInternal.AppearancesLarge.Appearance = Appearance474
        ButtonTool1.SharedPropsInternal.Caption = "Add-On"
        ButtonTool1.SharedPropsInternal.Enabled = False
        ButtonTool1.SharedPropsInternal.Visible = False
        PopupMenuTool5.DropDownArrowStyle = Infragistics.Win.UltraWinToolbars.DropDownArrowStyle.None
        Appearance475.Image = resources.GetObject("Appearance30.Image")
        PopupMenuTool5.SharedPropsInternal.AppearancesLarge.Appearance = Appearance475
        PopupMenuTool5.SharedPropsInternal.Caption = "Motion"
        PopupMenuTool5.SharedPropsInternal.ToolTipTextFormatted = "Select from a list of motion templates to<br/>start an electronic vote."
        PopupMenuTool5.SharedPropsInternal.ToolTipTitle = "Make New Motion"
        PopupMenuTool5.SharedPropsInternal.Visible = False
        PopupMenuTool5.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ListTool2})
        StateButtonTool29.OptionSetKey = "DetailView"
        Appearance476.Image = resources.GetObject("Appearance31.Image")
        StateButtonTool29.SharedPropsInternal.AppearancesLarge.Appearance = Appearance476
        StateButtonTool29.SharedPropsInternal.Caption = "Agenda"
        StateButtonTool29.SharedPropsInternal.ToolTipTextFormatted = "View the Agenda PDF document."
        StateButtonTool29.SharedPropsInternal.ToolTipTitle = "Agenda Document"
        StateButtonTool20.OptionSetKey = "DetailView"
        Appearance477.Image = resources.GetObject("Appearance32.Image")
        StateButtonTool20.SharedPropsInternal.AppearancesLarge.Appearance = Appearance477
        StateButtonTool20.SharedPropsInternal.Caption = "Web"
        StateButtonTool20.SharedPropsInternal.ToolTipTextFormatted = "Used for viewing web-based documents and<br/>sites through the internal browser.<br/>"
        StateButtonTool20.SharedPropsInternal.ToolTipTitle = "Web View"
        StateButtonTool20.SharedPropsInternal.Visible = False
        StateButtonTool2.OptionSetKey = "DetailView"
        Appearance478.Image = resources.GetObject("Appearance33.Image")
        StateButtonTool2.SharedPropsInternal.AppearancesLarge.Appearance = Appearance478
        StateButtonTool2.SharedPropsInternal.Caption = "Home"
        StateButtonTool2.SharedPropsInternal.ToolTipTitle = "Meeting Home"
        StateButtonTool2.SharedPropsInternal.Visible = False
        StateButtonTool21.Checked = True
        StateButtonTool21.OptionSetKey = "SmallView"
        Appearance479.Image = resources.GetObject("Appearance34.Image")
        StateButtonTool21.SharedPropsInternal.AppearancesLarge.Appearance = Appearance479
        StateButtonTool21.SharedPropsInternal.Caption = "Notes"
        StateButtonTool21.SharedPropsInternal.ToolTipTextFormatted = "Show or hide the sticky notes window for adding<br/>or viewing your personal comments for a selected <br/>agenda item."
        StateButtonTool21.SharedPropsInternal.ToolTipTitle = "My Sticky Notes"
        StateButtonTool18.OptionSetKey = "DetailView"
        Appearance480.Image = resources.GetObject("Appearance35.Image")
        StateButtonTool18.SharedPropsInternal.AppearancesLarge.Appearance = Appearance480
        StateButtonTool18.SharedPropsInternal.Caption = "Video"
        StateButtonTool18.SharedPropsInternal.ToolTipTextFormatted = "With MediaTraq you can watch the live video <br/>of the meeting if available."
        StateButtonTool18.SharedPropsInternal.ToolTipTitle = "Streaming Video"
        Appearance6447.Image = resources.GetObject("Appearance36.Image")
        ButtonTool8.SharedPropsInternal.AppearancesLarge.Appearance = Appearance6447
        ButtonTool8.SharedPropsInternal.Caption = "Discuss"
        ButtonTool8.SharedPropsInternal.Enabled = False
        ButtonTool8.SharedPropsInternal.Visible = False
        Appearance481.Image = resources.GetObject("Appearance37.Image")
        StateButtonTool17.SharedPropsInternal.AppearancesLarge.Appearance = Appearance481
        StateButtonTool17.SharedPropsInternal.Caption = "Online"
        StateButtonTool17.SharedPropsInternal.ToolTipTextFormatted = "View the Online panel for viewing everyone<br/> attending the meeting online."
        StateButtonTool17.SharedPropsInternal.ToolTipTitle = "Online"
        StateButtonTool23.Checked = True
        Appearance5720.Image = resources.GetObject("Appearance38.Image")
        StateButtonTool23.SharedPropsInternal.AppearancesLarge.Appearance = Appearance5720
        StateButtonTool23.SharedPropsInternal.Caption = "Outline"
        StateButtonTool23.SharedPropsInternal.ToolTipTextFormatted = "The Agenda Outline allows you to jump to agenda<br/>items and attachments.&edsp;&edsp;The Clerk can control and<br/>automatically update this outline as the meeting<br/>takes place."
        StateButtonTool23.SharedPropsInternal.ToolTipTitle = "Agenda Outline"
        ListTool3.DisplayCheckmark = False
        ListToolItem1.Text = "Go to Lunch"
        ListToolItem2.Text = "Adjourn Meeting"
        ListToolItem3.Text = "Eat Turkey for Dinner"
        ListToolItem4.Text = "Adopt Resolution"
        ListToolItem5.Text = "Approve Contract"
        ListTool3.ListToolItemsInternal.Add(ListToolItem1)
        ListTool3.ListToolItemsInternal.Add(ListToolItem2)
        ListTool3.ListToolItemsInternal.Add(ListToolItem3)
        ListTool3.ListToolItemsInternal.Add(ListToolItem4)
        ListTool3.ListToolItemsInternal.Add(ListToolItem5)
        ListTool3.MoreItemsText = "&More Motions..."
        Appearance5707.FontData.SizeInPoints = 18.0!
        ListTool3.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5707
        ListTool3.SharedPropsInternal.Caption = "MotionList"
        ListTool3.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        PopupMenuTool2.DropDownArrowStyle = Infragistics.Win.UltraWinToolbars.DropDownArrowStyle.None
        PopupMenuTool2.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance438.Image = resources.GetObject("Appearance40.Image")
        PopupMenuTool2.SharedPropsInternal.AppearancesLarge.Appearance = Appearance438
        PopupMenuTool2.SharedPropsInternal.Caption = "Options"
        PopupMenuTool2.SharedPropsInternal.ToolTipTextFormatted = "Change settings and all other options<br/>for your e-Boardroom session.<br/>"
        PopupMenuTool2.SharedPropsInternal.ToolTipTitle = "e-Boardroom Options"
        StateButtonTool13.Checked = True
        StateButtonTool10.InstanceProps.IsFirstInGroup = True
        ButtonTool9.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool13, StateButtonTool10, StateButtonTool11, StateButtonTool12, StateButtonTool5, StateButtonTool15, ButtonTool9, ButtonTool4})
        StateButtonTool32.OptionSetKey = "AgendaView"
        StateButtonTool32.SharedPropsInternal.Caption = "Public Agenda"
        StateButtonTool32.SharedPropsInternal.Enabled = False
        StateButtonTool33.OptionSetKey = "AgendaView"
        StateButtonTool33.SharedPropsInternal.Caption = "Full Agenda"
        StateButtonTool33.SharedPropsInternal.Enabled = False
        StateButtonTool34.OptionSetKey = "AgendaView"
        StateButtonTool34.SharedPropsInternal.Caption = "Board Agenda"
        StateButtonTool34.SharedPropsInternal.Enabled = False
        StateButtonTool35.OptionSetKey = "AgendaView"
        StateButtonTool35.SharedPropsInternal.Caption = "Staff Agenda"
        StateButtonTool35.SharedPropsInternal.Enabled = False
        StateButtonTool36.OptionSetKey = "AgendaView"
        StateButtonTool36.SharedPropsInternal.Caption = "Open Agenda File..."
        StateButtonTool37.OptionSetKey = "DetailView"
        Appearance9.Image = resources.GetObject("Appearance41.Image")
        StateButtonTool37.SharedPropsInternal.AppearancesLarge.Appearance = Appearance9
        StateButtonTool37.SharedPropsInternal.Caption = "Files"
        StateButtonTool37.SharedPropsInternal.ToolTipTextFormatted = "Download and View documents that have<br/>been shared in the e-Boardroom meeting."
        StateButtonTool37.SharedPropsInternal.ToolTipTitle = "Shared Files"
        StateButtonTool37.SharedPropsInternal.Visible = False
        StateButtonTool3.Checked = True
        StateButtonTool3.SharedPropsInternal.Caption = "Auto-Select Current Agenda Item"
        StateButtonTool38.OptionSetKey = "VoteView"
        Appearance4.Image = resources.GetObject("Appearance42.Image")
        StateButtonTool38.SharedPropsInternal.AppearancesLarge.Appearance = Appearance4
        Appearance597.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalWithMirror
        StateButtonTool38.SharedPropsInternal.AppearancesSmall.Appearance = Appearance597
        StateButtonTool38.SharedPropsInternal.Caption = "Move"
        StateButtonTool38.SharedPropsInternal.ToolTipTextFormatted = "Click to Vote on the Current Item."
        StateButtonTool38.SharedPropsInternal.ToolTipTitle = "Vote"
        LabelTool18.SharedPropsInternal.Spring = True
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.FontData.Name = "Arial"
        Appearance8.TextHAlignAsString = "Center"
        Appearance8.TextVAlignAsString = "Middle"
        LabelTool20.SharedPropsInternal.AppearancesSmall.Appearance = Appearance8
        LabelTool20.SharedPropsInternal.Caption = "0:00"
        LabelTool20.SharedPropsInternal.ToolTipTextFormatted = "Amount of time that the current speaker has remaining."
        LabelTool20.SharedPropsInternal.ToolTipTitle = "Speaker Timer"
        LabelTool20.SharedPropsInternal.Width = 100
        Appearance39.Image = resources.GetObject("Appearance44.Image")
        StateButtonTool9.SharedPropsInternal.AppearancesLarge.Appearance = Appearance39
        StateButtonTool9.SharedPropsInternal.Caption = "Speak"
        StateButtonTool9.SharedPropsInternal.ToolTipTextFormatted = "Request to Speak"
        StateButtonTool9.SharedPropsInternal.ToolTipTitle = "Speak"
        StateButtonTool27.OptionSetKey = "DetailView"
        Appearance80.Image = resources.GetObject("Appearance45.Image")
        StateButtonTool27.SharedPropsInternal.AppearancesLarge.Appearance = Appearance80
        StateButtonTool27.SharedPropsInternal.Caption = "Speakers"
        StateButtonTool27.SharedPropsInternal.ToolTipTextFormatted = "View Board Members who are waiting to speak"
        StateButtonTool27.SharedPropsInternal.ToolTipTitle = "Speakers"
        StateButtonTool27.SharedPropsInternal.Visible = False
        StateButtonTool31.OptionSetKey = "DetailView"
        Appearance462.Image = resources.GetObject("Appearance57.Image")
        StateButtonTool31.SharedPropsInternal.AppearancesLarge.Appearance = Appearance462
        StateButtonTool31.SharedPropsInternal.Caption = "Results"
        StateButtonTool31.SharedPropsInternal.ToolTipTextFormatted = "Click to view the Vote Results for this item."
        StateButtonTool31.SharedPropsInternal.ToolTipTitle = "Results"
        ButtonTool12.SharedPropsInternal.Caption = "Remote Assistance"
        ButtonTool16.SharedPropsInternal.Caption = "About"
        Appearance10.Image = resources.GetObject("Appearance58.Image")
        ButtonTool18.SharedPropsInternal.AppearancesLarge.Appearance = Appearance10
        ButtonTool18.SharedPropsInternal.Caption = "Close"
        ButtonTool18.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool18.SharedPropsInternal.ToolTipTextFormatted = "Closes the connection to the e-Boardroom and<br/>goes back to the initial login page."
        ButtonTool18.SharedPropsInternal.ToolTipTitle = "Close e-Boardroom"
        Appearance12.Image = resources.GetObject("Appearance59.Image")
        ButtonTool20.SharedPropsInternal.AppearancesLarge.Appearance = Appearance12
        ButtonTool20.SharedPropsInternal.Caption = "Close"
        ButtonTool20.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool20.SharedPropsInternal.ToolTipTextFormatted = "Closes the connection to the e-Boardroom and<br/>goes back to the initial login page."
        ButtonTool20.SharedPropsInternal.ToolTipTitle = "Close e-Boardroom"
        ButtonTool20.SharedPropsInternal.Visible = False
        PopupMenuTool4.DropDownArrowStyle = Infragistics.Win.UltraWinToolbars.DropDownArrowStyle.None
        Appearance22.Image = resources.GetObject("Appearance67.Image")
        PopupMenuTool4.SharedPropsInternal.AppearancesLarge.Appearance = Appearance22
        PopupMenuTool4.SharedPropsInternal.Caption = "Annotate"
        PopupMenuTool4.SharedPropsInternal.ToolTipTextFormatted = "Add notes, stamps, and highlighting to this document."
        PopupMenuTool4.SharedPropsInternal.ToolTipTitle = "Annotations"
        ButtonTool3.InstanceProps.IsFirstInGroup = True
        StateButtonTool39.InstanceProps.IsFirstInGroup = True
        PopupMenuTool4.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool3, StateButtonTool39})
        Appearance430.Image = resources.GetObject("Appearance70.Image")
        ButtonTool5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance430
        ButtonTool5.SharedPropsInternal.Caption = "Note"
        ButtonTool5.SharedPropsInternal.Category = "Annotations"
        StateButtonTool8.OptionSetKey = "Highlight"
        StateButtonTool8.SharedPropsInternal.Caption = "Highlight"
        StateButtonTool8.SharedPropsInternal.Category = "Annotations"
        Appearance45.Image = My.Resources.Resources.check_blue
        ButtonTool11.SharedPropsInternal.AppearancesSmall.Appearance = Appearance45
        ButtonTool11.SharedPropsInternal.Category = "Annotations"
        ButtonTool11.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        Me.tbMain.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, PopupMenuTool5, StateButtonTool29, StateButtonTool20, StateButtonTool2, StateButtonTool21, StateButtonTool18, ButtonTool8, StateButtonTool17, StateButtonTool23, ListTool3, PopupMenuTool2, StateButtonTool32, StateButtonTool33, StateButtonTool34, StateButtonTool35, StateButtonTool36, StateButtonTool37, StateButtonTool3, StateButtonTool38, LabelTool18, LabelTool20, StateButtonTool9, StateButtonTool27, StateButtonTool31, ButtonTool12, ButtonTool16, ButtonTool18, ButtonTool20, PopupMenuTool4, ButtonTool5, StateButtonTool8, ButtonTool11})
        Me.tbMain.UseLargeImagesOnToolbar = True
        '
        '_pgeMainUI_Toolbars_Dock_Area_Right
        '
        Me._pgeMainUI_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._pgeMainUI_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._pgeMainUI_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._pgeMainUI_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._pgeMainUI_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(1022, 82)
        Me._pgeMainUI_Toolbars_Dock_Area_Right.Name = "_pgeMainUI_Toolbars_Dock_Area_Right"
        Me._pgeMainUI_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 684)
        Me._pgeMainUI_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbMain
        '
        '_pgeMainUI_Toolbars_Dock_Area_Top
        '
        Me._pgeMainUI_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._pgeMainUI_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._pgeMainUI_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._pgeMainUI_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._pgeMainUI_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._pgeMainUI_Toolbars_Dock_Area_Top.Name = "_pgeMainUI_Toolbars_Dock_Area_Top"
        Me._pgeMainUI_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(1022, 82)
        Me._pgeMainUI_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbMain
        '
        '_pgeMainUI_Toolbars_Dock_Area_Bottom
        '
        Me._pgeMainUI_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._pgeMainUI_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._pgeMainUI_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._pgeMainUI_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._pgeMainUI_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 766)
        Me._pgeMainUI_Toolbars_Dock_Area_Bottom.Name = "_pgeMainUI_Toolbars_Dock_Area_Bottom"
        Me._pgeMainUI_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(1022, 0)
        Me._pgeMainUI_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbMain
        '
        'tabForm
        '
        Me.tabForm.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.tabForm.Controls.Add(Me.pgeLogin)
        Me.tabForm.Controls.Add(Me.pgeMainUI)
        Me.tabForm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabForm.Location = New System.Drawing.Point(0, 0)
        Me.tabForm.Name = "tabForm"
        Me.tabForm.SharedControlsPage = Me.UltraTabSharedControlsPage3
        Me.tabForm.Size = New System.Drawing.Size(1024, 768)
        Me.tabForm.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Dot
        Me.tabForm.TabIndex = 1
        UltraTab1.Key = "Login"
        UltraTab1.TabPage = Me.pgeLogin
        UltraTab1.Text = "Login"
        UltraTab3.Key = "MainUI"
        UltraTab3.TabPage = Me.pgeMainUI
        UltraTab3.Text = "MainUI"
        Me.tabForm.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab3})
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Margin = New System.Windows.Forms.Padding(0)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(1024, 768)
        '
        'EBRefresh
        '
        Me.EBRefresh.Enabled = True
        '
        'Validator
        '
        Me.Validator.ErrorImagePadding = 4
        Me.Validator.MessageBoxIcon = System.Windows.Forms.MessageBoxIcon.Exclamation
        ValidationGroup1.Key = "Login"
        Me.Validator.ValidationGroups.Add(ValidationGroup1)
        '
        'tmrAnimation
        '
        Me.tmrAnimation.Enabled = True
        Me.tmrAnimation.Interval = 1
        '
        'tmrVoteBlink
        '
        Me.tmrVoteBlink.Enabled = True
        Me.tmrVoteBlink.Interval = 500
        '
        'UltraTabSharedControlsPage5
        '
        Me.UltraTabSharedControlsPage5.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
        Me.UltraTabSharedControlsPage5.Size = New System.Drawing.Size(152, 59)
        '
        'tmrAnnotationsUpdate
        '
        Me.tmrAnnotationsUpdate.Enabled = True
        Me.tmrAnnotationsUpdate.Interval = 1
        '
        'frmEBVoter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.tabForm)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Name = "frmEBVoter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "e-Boardroom"
        Me.pgeVoteResults.ResumeLayout(False)
        Me.pnlVoteSummary.ResumeLayout(False)
        Me.pgeWhoVoted.ResumeLayout(False)
        Me.pnlWhoVoted.ResumeLayout(False)
        Me.pgeNotes.ResumeLayout(False)
        Me.pgeNotes.PerformLayout()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeFiles.ResumeLayout(False)
        Me.pgeFiles.PerformLayout()
        CType(Me.lstFileResources, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeAgenda.ResumeLayout(False)
        Me.pgeWeb.ResumeLayout(False)
        Me.pgeResults.ResumeLayout(False)
        Me.pnlResultsNavigation.ClientArea.ResumeLayout(False)
        Me.pnlResultsNavigation.ResumeLayout(False)
        Me.pnlVoteBarNav.ResumeLayout(False)
        Me.pnlVoteToggle.ResumeLayout(False)
        Me.pnlVoteToggle.PerformLayout()
        CType(Me.imgVoteViewToggle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabVoteResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabVoteResults.ResumeLayout(False)
        Me.pgeSpeakerQueue.ResumeLayout(False)
        Me.pgeSpeakerQueue.PerformLayout()
        Me.pnlSpeakerQueue.ResumeLayout(False)
        Me.pgeVoteButtons.ResumeLayout(False)
        Me.pgeVoteSummary.ResumeLayout(False)
        Me.pgeVoteInfo.ResumeLayout(False)
        Me.pgeResultsSummary.ResumeLayout(False)
        Me.pgeResultsSummary.PerformLayout()
        Me.pnlVoteCountContainer.ResumeLayout(False)
        Me.pgeLogin.ResumeLayout(False)
        Me.pgeLogin.PerformLayout()
        Me.pnlLogin.ClientArea.ResumeLayout(False)
        Me.pnlLogin.ClientArea.PerformLayout()
        Me.pnlLogin.ResumeLayout(False)
        Me.pnlLogin.PerformLayout()
        Me.pnlVersionHolder.ResumeLayout(False)
        Me.pnlLoginCenter.ResumeLayout(False)
        Me.pnlLoginCenter.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.cboUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboServer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeMainUI.ResumeLayout(False)
        Me.pgeMainUI_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.pgeMainUI_Fill_Panel.ResumeLayout(False)
        Me.splitMain.Panel1.ResumeLayout(False)
        Me.splitMain.Panel2.ResumeLayout(False)
        Me.splitMain.ResumeLayout(False)
        Me.splitLeft.Panel1.ResumeLayout(False)
        Me.splitLeft.Panel2.ResumeLayout(False)
        Me.splitLeft.ResumeLayout(False)
        CType(Me.tabSmallView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSmallView.ResumeLayout(False)
        Me.splitLeftBottom.Panel1.ResumeLayout(False)
        Me.splitLeftBottom.Panel2.ResumeLayout(False)
        Me.splitLeftBottom.ResumeLayout(False)
        CType(Me.lstOnline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAgendaHeader.ResumeLayout(False)
        Me.splitRight.Panel1.ResumeLayout(False)
        Me.splitRight.ResumeLayout(False)
        CType(Me.tabDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDetail.ResumeLayout(False)
        Me.pnlVoteBar.ClientArea.ResumeLayout(False)
        Me.pnlVoteBar.ResumeLayout(False)
        CType(Me.tabVoteBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabVoteBar.ResumeLayout(False)
        Me.pnlVoteBarBottom.ResumeLayout(False)
        CType(Me.tabVoteBarInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabVoteBarInfo.ResumeLayout(False)
        Me.pnlVoteBarBottomExtra.ResumeLayout(False)
        Me.pnlEndVote.ResumeLayout(False)
        Me.pnlTopSlidedown.ClientArea.ResumeLayout(False)
        Me.pnlTopSlidedown.ClientArea.PerformLayout()
        Me.pnlTopSlidedown.ResumeLayout(False)
        CType(Me.tbMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabForm.ResumeLayout(False)
        CType(Me.Validator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
