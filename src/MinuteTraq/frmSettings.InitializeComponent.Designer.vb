Partial Class frmSettings

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow1 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow2 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow3 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow4 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow5 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow6 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow7 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow8 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow9 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow10 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab11 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow11 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab12 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow12 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab13 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow13 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab14 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow14 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab15 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow15 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab16 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow16 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab17 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow17 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab18 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow18 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab19 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow19 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab20 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow20 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab21 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow21 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab22 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow22 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab23 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow23 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab24 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow24 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem9 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem10 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem11 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem12 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem13 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem14 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem15 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem16 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem17 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem18 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem19 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem20 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem21 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem22 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem23 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem24 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem25 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem26 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem27 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem28 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem29 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem30 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem31 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem32 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem33 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem34 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem35 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem36 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem37 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem38 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem39 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem40 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem41 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem42 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem43 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem44 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem45 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem46 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem47 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem48 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem49 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem50 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem51 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem52 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem53 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem54 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem55 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem56 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem57 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem58 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem59 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem60 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem61 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem62 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem63 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem64 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem65 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem66 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem67 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem68 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem69 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem70 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem71 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem72 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem73 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem74 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem75 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem76 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem77 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem78 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem79 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem80 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem81 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem82 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem83 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem84 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem85 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem86 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem87 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem88 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem89 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem90 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem91 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem92 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem93 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem94 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem95 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem96 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem97 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem98 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem99 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem100 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem101 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem102 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem103 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem104 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem105 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem106 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem107 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem108 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem109 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem110 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem111 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem112 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem113 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem114 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem115 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem116 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem117 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem118 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem119 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem120 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem121 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem122 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem123 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem124 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem125 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem126 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem127 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem128 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem129 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem130 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem131 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem132 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem133 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem134 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem135 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem136 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem137 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem138 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem139 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem140 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem141 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem142 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem143 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem144 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem145 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem146 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem147 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem148 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem149 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem150 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem151 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem152 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem153 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem154 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem155 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem156 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem157 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem158 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem159 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem160 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem161 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem162 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem163 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem164 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem165 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem166 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem167 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim lblCaption1 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption2 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption3 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption4 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption5 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption6 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption7 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption8 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption9 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption10 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption11 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption12 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption13 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption14 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption15 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption16 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption17 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption18 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption19 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption20 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption21 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption22 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption23 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption24 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption25 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption26 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption27 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption28 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption29 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption30 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption31 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption32 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption33 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption34 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption35 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption36 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption37 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption38 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption39 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption40 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption41 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption42 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption43 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption44 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption45 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption46 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption47 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption48 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption49 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption50 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption51 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption52 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption53 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption54 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption55 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption56 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption57 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption58 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption59 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption60 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption61 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption62 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption63 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption64 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption65 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption66 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption67 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption68 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption69 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption70 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption71 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption72 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption73 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption74 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption75 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption76 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption77 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption78 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption79 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption80 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption81 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption82 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption83 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption84 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim lblCaption85 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Me.tabMain = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.lblSecurity = New Infragistics.Win.Misc.UltraLabel()
        Me.Label13 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.tipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboMinutesArchiveIndexTemplate = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblMinutesArchiveIndexTemplate = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pgeAdmin = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label11 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label14 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblAutoUpdateRunAsUserName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAutoUpdateRunAsPassword = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblAutoUpdateRunAsPassword = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAutoUpdateRunAsUserName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkAutoUpdateEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblAutoUpdate = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkAutoUpdateRunAsTest = New System.Windows.Forms.LinkLabel()
        Me.chkMinutesErrorOnMissingPublicHearing = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkMinutesErrorOnMissingLeaglNotice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ofdBrowse = New System.Windows.Forms.OpenFileDialog()
        Me.Label21 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label22 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label23 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label24 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label25 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblFontPreview = New Infragistics.Win.Misc.UltraLabel()
        Me.cboDefaultFontSize = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cboDefaultFontName = New Infragistics.Win.UltraWinEditors.UltraFontNameEditor()
        Me.pgeAgency = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.treeMain = New Infragistics.Win.UltraWinTree.UltraTree()
        Me.txtAgencyLogoColors = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAgencyLogoColors = New Infragistics.Win.Misc.UltraLabel()
        Me.txtAgencyLogoFormat = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAgencyLogoFormat = New Infragistics.Win.Misc.UltraLabel()
        Me.txtAgencyLogoResolution = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAgencyLogoHints = New Infragistics.Win.Misc.UltraLabel()
        Me.txtAgencyLogoSize = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAgencyLogoResolution = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAgencyLogoSize = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkAgencyLogoBrowse = New System.Windows.Forms.LinkLabel()
        Me.Label18 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label19 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblDefaultFontSize = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboResolutionDefaultFileFormat = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblResolutionDefaultFileFormat = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label48 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label49 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboMinutesRollCallFormat = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblMinutesRollCallFormat = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pgeAgencyLogo = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pgeDocumentDefaults = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pgeMinutesOther = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pgeLettersEmail = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkLetterReadReceipt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtLetterEmailBody = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblLetterEmailFrom = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label17 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label20 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label30 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label31 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAgendaRollCallExtraRows = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.lblAgendaRollCallExtraRows = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboAgendaRollCallFormat = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblAgendaRollCallFormat = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboAgendaTemplateCallToOrder = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblAgendaTemplateCallToOrder = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pgeAgendaSettings = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label32 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label33 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtRemoteAssistancePhone = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblRemoteAssistancePhone = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblAgendaIncludableFileFormats = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAgendaIncludableFileFormats = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label34 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboMinutesErrorOnMissingResolutionNumber = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label35 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label38 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblDefaultAttachmentIncludeOption = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboDefaultAttachmentIncludeOption = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label39 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label40 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboWebPortalTheme = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblWebPortalTheme = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pgeWebPortal = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label16 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkResolutionsEditUntilMinutesFinalized = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label15 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pgeResolutions = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblAgencyInformation = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAgencyWebsite = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblAgencyWebsite = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAgencyPhone = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblAgencyPhone = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAgencyAddressPostal = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.txtAgencyAddressState = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.txtAgencyAddressCity = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.txtAgencyAddress2 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.txtAgencyAddress1 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblAgencyAddress = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAgencyName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblAgencyName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pbAgencyLogo = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.Label8 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label9 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkResolutionHideDiscussion = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblWebPortalSupportLink = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkMinutesLockFinalized = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cboMinutesUnanimousVote = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblMinutesUnanimousVote = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDefaultMargins = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.chkUseMarginsForDocuments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtCustomHelpTitle = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblCustomHelpTitle = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtCustomHelpURL = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblCustomHelpURL = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkCustomHelp = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label2 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtWorkItemDescriptions = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblWorkItemDescriptions = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkWorkflowEnforceOrder = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.pgeWorkflow = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label1 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label3 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboMinutesAcceptanceInclude = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblMinutesAcceptanceInclude = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblDefaultAttachmentVisibility = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboDefaultAttachmentVisibility = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label4 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label5 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblWebPortalRefreshWarning = New Infragistics.Win.Misc.UltraLabel()
        Me.pgeSecurity = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.LblTab11 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label7 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtSecurityDisableAfterDays = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.txtSecurityMinPasswordLength = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.txtSecurityPasswordExpiration = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.txtSecurityRememberedPasswords = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.txtSecurityFailedLoginAttemptLimit = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.cboSecurityPasswordStrength = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblPasswordLength = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblPWStrngth = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblPWStrengthDesc = New Infragistics.Win.Misc.UltraLabel()
        Me.lblNotifyUserDays = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtSecurityUserNotification = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.chkSecurityDisableAfterFails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSecurityDisableAfterDays = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSecurityPWExpire = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSecurityRememberPWs = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWorkflowEnforceDueDate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblWorkflowDefaultRejectTo = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboWorkflowDefaultRejectTo = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.txtWorkFlowEmailPrefix = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label6 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkResolutionHideBlankTemplates = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAllowAnyBoardtoPublish = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResolutionLimitFunctionToSingleSelection = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label10 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label12 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkResolutionsAllowClerksToEditDraftDocs = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkMinutesAllowDuplicateItems = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtWebPortalGoogleAnalyticsAccount = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblWebPortalGoogleAnalyticsAccount = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkWorkflowUseHierarchy = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblWorkflowEmailMethod = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboWorkflowEmailMethod = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.pgeMediaTraq = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label29 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label36 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboMinutesStatusForBoardMemberViewing = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblMinutesStatusForBoardMemberViewing = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label43 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label44 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label41 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label42 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.tip2 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.chkAgendaLockFinalized = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkMediaEnableDownload = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResolutionDisableAutoLocking = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label37 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label45 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pgeApplication = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label46 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label47 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkEmailDashboardEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.pgeLoginMessage = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblLoginMessageTitle = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtLoginMessageTitle = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label51 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label52 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtLoginMessageText = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblLoginMessageText = New MinuteTraq.GarnoDor.Controls.Label()
        Me.dtLoginMessageExpiration = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblLoginMessageExpiration = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pgeWebPortalMessages = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.txtWebPortalFooter = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label50 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label53 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAgencyMessage = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label28 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblAgencyMessage = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkWorkflowEnableTrackChangesOnSubmit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cboSignatureFontSize = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cboSignatureFontName = New Infragistics.Win.UltraWinEditors.UltraFontNameEditor()
        Me.lblSignatureFont = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblFontPreviewSignature = New Infragistics.Win.Misc.UltraLabel()
        Me.pgeWebPortalVisibility = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.txtWebPortalSupportLink = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.cboWebPortalVoteHistory = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label54 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkWebPortalMeetingOutlineShowBody = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebPortalMeetingOutlineShowDocComments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebPortalMeetingOutlineShowDiscussion = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebPortalMeetingOutlineShowDocID = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebPortalMeetingOutlineShowComments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebPortalHideOtherAgencies = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebPortalHideRegistration = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebPortalHideFullPackets = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebPortalHideAttachments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label55 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label56 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkResolutionSimpleMode = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblWebPortalTermsLink = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtWebPortalTermsLink = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkResolutionOnlyControllingBoardCanUpdate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.pgeCustomFields = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label57 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label58 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkUserRefTextRequired1 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtUserRefText1 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkUserRefTextRequired4 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtUserRefText4 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkUserRefTextRequired3 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtUserRefText3 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkUserRefTextRequired2 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtUserRefText2 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkDepartmentRefTextRequired5 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtDepartmentRefText5 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkDepartmentRefTextRequired4 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtDepartmentRefText4 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkDepartmentRefTextRequired3 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtDepartmentRefText3 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkDepartmentRefTextRequired2 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtDepartmentRefText2 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label59 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label60 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkDepartmentRefTextRequired1 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtDepartmentRefText1 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkUserRefTextRequired5 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtUserRefText5 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkDisableProperCasingGlobal = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label61 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboPDFCompressionLevel = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.chkResolutionHideIDFromPublic = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cboAgendaAutoFillMinutesAcceptance = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label62 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkAgendaAutoFillMinutesAcceptanceSameMeetingType = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkEnableFastGeneration = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDisableBetaEnhancements = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkEnableDocx = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label63 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label64 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboWebPortalMeetingGroupPortrait = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label65 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboWebPortalDiscussionVisibility = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label66 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboWebPortalDiscussionNotification = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label67 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkAgendaMaintainAttachmentOrder = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtUserAccountEmailPattern = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label68 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtUserAccountLoginNamePattern = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label71 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label72 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label73 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label74 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label75 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboWebPortalLegiFileBodyVisibility = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label76 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboWebPortalLegiFileDiscussionVisibility = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.cboLegiFileDiscussionVisibility = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboWebPortalLegiFileCommentsVisibility = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label77 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label80 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label79 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label78 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label82 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label81 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboDefaultParagraphSpacingBefore = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.cboDefaultLineSpacing = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.cboDefaultParagraphSpacingAfter = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.dtApplicationLiveDate = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.Label83 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkCommunicationsEnabledOnlyForClerks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkLegislativeFileRequirePlacement = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAutoUpdateServerMinimum = New Infragistics.Win.Misc.UltraLabel()
        Me.Label84 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAutoUpdateMinimumOverride = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkWebPortalPreventSavePassword = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label85 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtMinutesExtraBackupFolder = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkMinutesSetInitiatorAndSeconderFromSponsors = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWorkflowAllowDeleteInDraft = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.pgeWatermark = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label86 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label87 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblPath = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label88 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAttachmentWatermarkStatus = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkAttachmentWatermarkShowAbove = New MinuteTraq.GarnoDor.Controls.CheckBox()
        Me.txtAttachmentWatermarkRotation = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.Label89 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAttachmentWatermarkFont = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.Label90 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.btnColor = New System.Windows.Forms.Button()
        Me.txtAttachmentWatermarkColor = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label91 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAttachmentWatermarkYPos = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.txtAttachmentWatermarkXPos = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.lblWatermarkV = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblWaterMarkH = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAttachmentWatermarkDetailLine2 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label94 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAttachmentWatermarkDetailLine1 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.cboMinutesStatusForInternalUserViewing = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label95 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboAgendaStatusForInternalUserViewing = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label96 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboAgendaStatusForBoardMemberViewing = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label97 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label98 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtWebPortalExcludedAttachmentFormatCSV = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkResolutionOnlyControllingBoardCanUpdateToScheduled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtAgencyInstructions = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label99 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label100 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkShowMeetingGroupMessageOnBoardsPlus = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblNoDomain = New Infragistics.Win.Misc.UltraLabel()
        Me.chkMinutesConfidentialUntilPublished = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label101 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboOperatingYearMonth = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.chkAutoFillCommentsFromAgenda = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblDefaultSearchLimit = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDefaultSearchLimit = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.txtClerkSecurityPassword = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label104 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label102 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label103 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtClerkSecurityPasswordConfirm = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblSecurityPasswordConfirm = New MinuteTraq.GarnoDor.Controls.Label()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkLimitEditingtoCurrentStage = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label105 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pnlClerkInRoutingPermissions = New System.Windows.Forms.Panel()
        Me.rdoResolutionClerksInRoutingEditNever = New System.Windows.Forms.RadioButton()
        Me.rdoResolutionClerksInRoutingEditIfNotLockedByOther = New System.Windows.Forms.RadioButton()
        Me.rdoResolutionClerksInRoutingEditAlways = New System.Windows.Forms.RadioButton()
        Me.Label107 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label108 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label110 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboWatermarkAlignment = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.pgeBatchTick = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label111 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtCloseMeetingAfterMinutesAcceptedDays = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.chkCloseMeetingsAfterAccepted = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label93 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtCloseMeetingAfterFinalizedDays = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.chkCloseMeetingsAfterFinalized = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label92 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label109 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label106 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtStickyNotePurgeDays = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.chkStickyNotPurge = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label112 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label113 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkFootSwitchLeftFooted = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.pgeIntegration = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtEDMSLocalCopyFolder = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblEDMSLocalCopyFolder = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label115 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label116 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtEDMSLinkName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblEDMSLinkName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label26 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label27 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtEDMSLinkURL = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblEDMSLinkURL = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label114 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboEncoderPreset = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.dudWebPortalLegiFileDiscussionSort = New System.Windows.Forms.DomainUpDown()
        Me.dudWebPortalLegiFileCommentsSort = New System.Windows.Forms.DomainUpDown()
        Me.dudWebPortalLegiFileBodySort = New System.Windows.Forms.DomainUpDown()
        Me.lnkDeletePriorToLive = New System.Windows.Forms.LinkLabel()
        Me.chkWebPortalMeetingOutlineShowVoteResult = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebPortalIncludeRobotsNoIndex = New MinuteTraq.GarnoDor.Controls.CheckBox()
        Me.txtWebPortalBingWebmasterToolsContent = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.txtWebPortalGoogleWebmasterToolsContent = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblWebPortalBingWebmasterToolsContent = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblWebPortalGoogleWebmasterToolsContent = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label117 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboWebPortalShowMinutesItemCommentsOnLegiFile = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.chkAttachmentIncludeInternalInFull = New MinuteTraq.GarnoDor.Controls.CheckBox()
        Me.pgeAccelaAutomation = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label118 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label119 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label122 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label123 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboAccelaIntegrationDefaultTemplate = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label121 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboAccelaIntegrationDefaultFileType = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label120 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtAccelaIntegrationUserName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label125 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAccelaIntegrationAgency = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label127 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAccelaIntegrationPassword = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label126 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lnkTestCivicID = New System.Windows.Forms.LinkLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblRevisionPurge = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtRevisionPurge = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.chkRevisionPurge = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label128 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label124 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblDiableSilverlight = New Infragistics.Win.Misc.UltraLabel()
        Me.chkDisableSilverlight = New MinuteTraq.GarnoDor.Controls.CheckBox()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.pgeSpeakerSignup = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.cboSpeakerSignupAutofillDefault = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label133 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkSpeakerSignupShowComments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSpeakerSignupShowPosition = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtWebPortalSpeakerSignupDue = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.lblSpeakerDeadline2 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblSpeakerDeadline1 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkWebPortalAllowSpeakerSignup = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label131 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label132 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label129 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label130 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkEnableJWPlayer = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDefaultSpeakerSignupCommentRequired = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPreviewInPDF = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDisableDiscussionDelete = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPassingVoteRequiredToAssignDocNum = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.pgeWebPortalBoardsPlus = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label135 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label134 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cbWebPortalBoardsAttendance = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.cbWebPortalBoardsVotes = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.cbWebPortalBoardsBio = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.cbWebPortalBoardsDetail = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label139 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label138 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label137 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label136 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkEnableG3AutoUpdates = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label143 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label142 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label141 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label140 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkEnable24x7DVR = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkEnable24x7Levels = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkEnableLiveMeetingDVR = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkEnableLiveMeetingLevels = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cbEnvironment = New System.Windows.Forms.ComboBox()
        Me.Label144 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label145 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label146 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label69 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label70 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.userAccountSalutationCheckbox = New MinuteTraq.GarnoDor.Controls.CheckBox()
        Me.pgeTallerioVideo = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblGPSpacer1 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblTallerioVideoSettings = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboGPMeetingListView = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.cboGPHomePageView = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblGPMeetingListView = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblGPHomepageView = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblTallerioHost = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblGPSitelabel = New MinuteTraq.GarnoDor.Controls.Label()
        Me.btnGPSyncLogs = New System.Windows.Forms.Button()
        Me.chkEnableAutoPointSync = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pgeAgendaSettings
        '
        flow1.AutoScroll = True
        flow1.Dock = System.Windows.Forms.DockStyle.Fill
        flow1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow1.WrapContents = False
        Me.lblAgendaRollCallFormat.Name = "lblAgendaRollCallFormat"
        Me.lblAgendaRollCallFormat.Text = "Agenda Roll Call Format"
        Me.lblAgendaRollCallFormat.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.lblAgendaRollCallFormat)
        Me.cboAgendaRollCallFormat.Name = "cboAgendaRollCallFormat"
        Me.cboAgendaRollCallFormat.Size = New System.Drawing.Size(300, 21)
        flow1.Controls.Add(Me.cboAgendaRollCallFormat)
        Me.lblAgendaRollCallExtraRows.Name = "lblAgendaRollCallExtraRows"
        Me.lblAgendaRollCallExtraRows.Text = "Agenda Roll Call Extra Rows"
        Me.lblAgendaRollCallExtraRows.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.lblAgendaRollCallExtraRows)
        Me.txtAgendaRollCallExtraRows.Name = "txtAgendaRollCallExtraRows"
        Me.txtAgendaRollCallExtraRows.Size = New System.Drawing.Size(300, 21)
        flow1.Controls.Add(Me.txtAgendaRollCallExtraRows)
        Me.lblAgendaTemplateCallToOrder.Name = "lblAgendaTemplateCallToOrder"
        Me.lblAgendaTemplateCallToOrder.Text = "Agenda Template Call To Order"
        Me.lblAgendaTemplateCallToOrder.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.lblAgendaTemplateCallToOrder)
        Me.cboAgendaTemplateCallToOrder.Name = "cboAgendaTemplateCallToOrder"
        Me.cboAgendaTemplateCallToOrder.Size = New System.Drawing.Size(300, 21)
        flow1.Controls.Add(Me.cboAgendaTemplateCallToOrder)
        Me.lblAgendaIncludableFileFormats.Name = "lblAgendaIncludableFileFormats"
        Me.lblAgendaIncludableFileFormats.Text = "Agenda Includable File Formats"
        Me.lblAgendaIncludableFileFormats.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.lblAgendaIncludableFileFormats)
        Me.txtAgendaIncludableFileFormats.Name = "txtAgendaIncludableFileFormats"
        Me.txtAgendaIncludableFileFormats.Size = New System.Drawing.Size(300, 21)
        flow1.Controls.Add(Me.txtAgendaIncludableFileFormats)
        Me.cboAgendaAutoFillMinutesAcceptance.Name = "cboAgendaAutoFillMinutesAcceptance"
        Me.cboAgendaAutoFillMinutesAcceptance.Size = New System.Drawing.Size(300, 21)
        lblCaption1.AutoSize = True
        lblCaption1.Text = "Agenda Auto Fill Minutes Acceptance"
        flow1.Controls.Add(lblCaption1)
        flow1.Controls.Add(Me.cboAgendaAutoFillMinutesAcceptance)
        Me.chkAgendaAutoFillMinutesAcceptanceSameMeetingType.Name = "chkAgendaAutoFillMinutesAcceptanceSameMeetingType"
        Me.chkAgendaAutoFillMinutesAcceptanceSameMeetingType.Text = "Agenda Auto Fill Minutes Acceptance Same Meeting Type"
        Me.chkAgendaAutoFillMinutesAcceptanceSameMeetingType.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.chkAgendaAutoFillMinutesAcceptanceSameMeetingType)
        Me.chkAgendaLockFinalized.Name = "chkAgendaLockFinalized"
        Me.chkAgendaLockFinalized.Text = "Agenda Lock Finalized"
        Me.chkAgendaLockFinalized.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.chkAgendaLockFinalized)
        Me.chkAgendaMaintainAttachmentOrder.Name = "chkAgendaMaintainAttachmentOrder"
        Me.chkAgendaMaintainAttachmentOrder.Text = "Agenda Maintain Attachment Order"
        Me.chkAgendaMaintainAttachmentOrder.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.chkAgendaMaintainAttachmentOrder)
        Me.cboAgendaStatusForBoardMemberViewing.Name = "cboAgendaStatusForBoardMemberViewing"
        Me.cboAgendaStatusForBoardMemberViewing.Size = New System.Drawing.Size(300, 21)
        lblCaption2.AutoSize = True
        lblCaption2.Text = "Agenda Status For Board Member Viewing"
        flow1.Controls.Add(lblCaption2)
        flow1.Controls.Add(Me.cboAgendaStatusForBoardMemberViewing)
        Me.cboAgendaStatusForInternalUserViewing.Name = "cboAgendaStatusForInternalUserViewing"
        Me.cboAgendaStatusForInternalUserViewing.Size = New System.Drawing.Size(300, 21)
        lblCaption3.AutoSize = True
        lblCaption3.Text = "Agenda Status For Internal User Viewing"
        flow1.Controls.Add(lblCaption3)
        flow1.Controls.Add(Me.cboAgendaStatusForInternalUserViewing)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.Label17)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.Label20)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.Label30)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.Label31)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.Label32)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.Label33)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.Label34)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.Label35)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.Label38)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.Label39)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.Label40)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.Label16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.Label15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.Label8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.Label9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(450, 20)
        flow1.Controls.Add(Me.Label2)
        Me.pgeAgendaSettings.Controls.Add(flow1)
        Me.pgeAgendaSettings.Name = "pgeAgendaSettings"
        UltraTab1.Key = "AgendaSettings"
        UltraTab1.Text = "Agenda Settings"
        UltraTab1.TabPage = Me.pgeAgendaSettings
        Me.tabMain.Controls.Add(Me.pgeAgendaSettings)
        Me.tabMain.Tabs.Add(UltraTab1)
        '
        'pgeWebPortal
        '
        flow2.AutoScroll = True
        flow2.Dock = System.Windows.Forms.DockStyle.Fill
        flow2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow2.WrapContents = False
        Me.lblWebPortalTheme.Name = "lblWebPortalTheme"
        Me.lblWebPortalTheme.Text = "Web Portal Theme"
        Me.lblWebPortalTheme.Size = New System.Drawing.Size(450, 20)
        flow2.Controls.Add(Me.lblWebPortalTheme)
        Me.cboWebPortalTheme.Name = "cboWebPortalTheme"
        Me.cboWebPortalTheme.Size = New System.Drawing.Size(300, 21)
        flow2.Controls.Add(Me.cboWebPortalTheme)
        Me.cboWebPortalMeetingGroupPortrait.Name = "cboWebPortalMeetingGroupPortrait"
        Me.cboWebPortalMeetingGroupPortrait.Size = New System.Drawing.Size(300, 21)
        lblCaption4.AutoSize = True
        lblCaption4.Text = "Web Portal Meeting Group Portrait"
        flow2.Controls.Add(lblCaption4)
        flow2.Controls.Add(Me.cboWebPortalMeetingGroupPortrait)
        Me.lblWebPortalSupportLink.Name = "lblWebPortalSupportLink"
        Me.lblWebPortalSupportLink.Text = "Web Portal Support Link"
        Me.lblWebPortalSupportLink.Size = New System.Drawing.Size(450, 20)
        flow2.Controls.Add(Me.lblWebPortalSupportLink)
        Me.txtWebPortalSupportLink.Name = "txtWebPortalSupportLink"
        Me.txtWebPortalSupportLink.Size = New System.Drawing.Size(300, 21)
        flow2.Controls.Add(Me.txtWebPortalSupportLink)
        Me.lblWebPortalGoogleAnalyticsAccount.Name = "lblWebPortalGoogleAnalyticsAccount"
        Me.lblWebPortalGoogleAnalyticsAccount.Text = "Web Portal Google Analytics Account"
        Me.lblWebPortalGoogleAnalyticsAccount.Size = New System.Drawing.Size(450, 20)
        flow2.Controls.Add(Me.lblWebPortalGoogleAnalyticsAccount)
        Me.txtWebPortalGoogleAnalyticsAccount.Name = "txtWebPortalGoogleAnalyticsAccount"
        Me.txtWebPortalGoogleAnalyticsAccount.Size = New System.Drawing.Size(300, 21)
        flow2.Controls.Add(Me.txtWebPortalGoogleAnalyticsAccount)
        Me.lblWebPortalGoogleWebmasterToolsContent.Name = "lblWebPortalGoogleWebmasterToolsContent"
        Me.lblWebPortalGoogleWebmasterToolsContent.Text = "Web Portal Google Webmaster Tools Content"
        Me.lblWebPortalGoogleWebmasterToolsContent.Size = New System.Drawing.Size(450, 20)
        flow2.Controls.Add(Me.lblWebPortalGoogleWebmasterToolsContent)
        Me.txtWebPortalGoogleWebmasterToolsContent.Name = "txtWebPortalGoogleWebmasterToolsContent"
        Me.txtWebPortalGoogleWebmasterToolsContent.Size = New System.Drawing.Size(300, 21)
        flow2.Controls.Add(Me.txtWebPortalGoogleWebmasterToolsContent)
        Me.lblWebPortalBingWebmasterToolsContent.Name = "lblWebPortalBingWebmasterToolsContent"
        Me.lblWebPortalBingWebmasterToolsContent.Text = "Web Portal Bing Webmaster Tools Content"
        Me.lblWebPortalBingWebmasterToolsContent.Size = New System.Drawing.Size(450, 20)
        flow2.Controls.Add(Me.lblWebPortalBingWebmasterToolsContent)
        Me.txtWebPortalBingWebmasterToolsContent.Name = "txtWebPortalBingWebmasterToolsContent"
        Me.txtWebPortalBingWebmasterToolsContent.Size = New System.Drawing.Size(300, 21)
        flow2.Controls.Add(Me.txtWebPortalBingWebmasterToolsContent)
        Me.chkWebPortalIncludeRobotsNoIndex.Name = "chkWebPortalIncludeRobotsNoIndex"
        Me.chkWebPortalIncludeRobotsNoIndex.Text = "Web Portal Include Robots No Index"
        Me.chkWebPortalIncludeRobotsNoIndex.Size = New System.Drawing.Size(450, 20)
        flow2.Controls.Add(Me.chkWebPortalIncludeRobotsNoIndex)
        Me.lblWebPortalTermsLink.Name = "lblWebPortalTermsLink"
        Me.lblWebPortalTermsLink.Text = "Web Portal Terms Link"
        Me.lblWebPortalTermsLink.Size = New System.Drawing.Size(450, 20)
        flow2.Controls.Add(Me.lblWebPortalTermsLink)
        Me.txtWebPortalTermsLink.Name = "txtWebPortalTermsLink"
        Me.txtWebPortalTermsLink.Size = New System.Drawing.Size(300, 21)
        flow2.Controls.Add(Me.txtWebPortalTermsLink)
        Me.chkWebPortalPreventSavePassword.Name = "chkWebPortalPreventSavePassword"
        Me.chkWebPortalPreventSavePassword.Text = "Web Portal Prevent Save Password"
        Me.chkWebPortalPreventSavePassword.Size = New System.Drawing.Size(450, 20)
        flow2.Controls.Add(Me.chkWebPortalPreventSavePassword)
        Me.chkDisableSilverlight.Name = "chkDisableSilverlight"
        Me.chkDisableSilverlight.Text = "Disable Silverlight"
        Me.chkDisableSilverlight.Size = New System.Drawing.Size(450, 20)
        flow2.Controls.Add(Me.chkDisableSilverlight)
        Me.lblWebPortalRefreshWarning.Name = "lblWebPortalRefreshWarning"
        Me.lblWebPortalRefreshWarning.Text = "Web Portal Refresh Warning"
        Me.lblWebPortalRefreshWarning.Size = New System.Drawing.Size(450, 20)
        flow2.Controls.Add(Me.lblWebPortalRefreshWarning)
        Me.pgeWebPortal.Controls.Add(flow2)
        Me.pgeWebPortal.Name = "pgeWebPortal"
        UltraTab2.Key = "WebPortal"
        UltraTab2.Text = "Web Portal"
        UltraTab2.TabPage = Me.pgeWebPortal
        Me.tabMain.Controls.Add(Me.pgeWebPortal)
        Me.tabMain.Tabs.Add(UltraTab2)
        '
        'pgeResolutions
        '
        flow3.AutoScroll = True
        flow3.Dock = System.Windows.Forms.DockStyle.Fill
        flow3.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow3.WrapContents = False
        Me.chkResolutionsAllowClerksToEditDraftDocs.Name = "chkResolutionsAllowClerksToEditDraftDocs"
        Me.chkResolutionsAllowClerksToEditDraftDocs.Text = "Resolutions Allow Clerks To Edit Draft Docs"
        Me.chkResolutionsAllowClerksToEditDraftDocs.Size = New System.Drawing.Size(450, 20)
        flow3.Controls.Add(Me.chkResolutionsAllowClerksToEditDraftDocs)
        Me.chkAllowAnyBoardtoPublish.Name = "chkAllowAnyBoardtoPublish"
        Me.chkAllowAnyBoardtoPublish.Text = "Allow Any Boardto Publish"
        Me.chkAllowAnyBoardtoPublish.Size = New System.Drawing.Size(450, 20)
        flow3.Controls.Add(Me.chkAllowAnyBoardtoPublish)
        Me.rdoResolutionClerksInRoutingEditAlways.Name = "rdoResolutionClerksInRoutingEditAlways"
        Me.rdoResolutionClerksInRoutingEditAlways.Text = "Resolution Clerks In Routing Edit Always"
        Me.rdoResolutionClerksInRoutingEditAlways.Size = New System.Drawing.Size(120, 24)
        flow3.Controls.Add(Me.rdoResolutionClerksInRoutingEditAlways)
        Me.rdoResolutionClerksInRoutingEditIfNotLockedByOther.Name = "rdoResolutionClerksInRoutingEditIfNotLockedByOther"
        Me.rdoResolutionClerksInRoutingEditIfNotLockedByOther.Text = "Resolution Clerks In Routing Edit If Not Locked By Other"
        Me.rdoResolutionClerksInRoutingEditIfNotLockedByOther.Size = New System.Drawing.Size(120, 24)
        flow3.Controls.Add(Me.rdoResolutionClerksInRoutingEditIfNotLockedByOther)
        Me.rdoResolutionClerksInRoutingEditNever.Name = "rdoResolutionClerksInRoutingEditNever"
        Me.rdoResolutionClerksInRoutingEditNever.Text = "Resolution Clerks In Routing Edit Never"
        Me.rdoResolutionClerksInRoutingEditNever.Size = New System.Drawing.Size(120, 24)
        flow3.Controls.Add(Me.rdoResolutionClerksInRoutingEditNever)
        Me.chkResolutionsEditUntilMinutesFinalized.Name = "chkResolutionsEditUntilMinutesFinalized"
        Me.chkResolutionsEditUntilMinutesFinalized.Text = "Resolutions Edit Until Minutes Finalized"
        Me.chkResolutionsEditUntilMinutesFinalized.Size = New System.Drawing.Size(450, 20)
        flow3.Controls.Add(Me.chkResolutionsEditUntilMinutesFinalized)
        Me.chkResolutionHideDiscussion.Name = "chkResolutionHideDiscussion"
        Me.chkResolutionHideDiscussion.Text = "Resolution Hide Discussion"
        Me.chkResolutionHideDiscussion.Size = New System.Drawing.Size(450, 20)
        flow3.Controls.Add(Me.chkResolutionHideDiscussion)
        Me.chkResolutionHideBlankTemplates.Name = "chkResolutionHideBlankTemplates"
        Me.chkResolutionHideBlankTemplates.Text = "Resolution Hide Blank Templates"
        Me.chkResolutionHideBlankTemplates.Size = New System.Drawing.Size(450, 20)
        flow3.Controls.Add(Me.chkResolutionHideBlankTemplates)
        Me.chkResolutionLimitFunctionToSingleSelection.Name = "chkResolutionLimitFunctionToSingleSelection"
        Me.chkResolutionLimitFunctionToSingleSelection.Text = "Resolution Limit Function To Single Selection"
        Me.chkResolutionLimitFunctionToSingleSelection.Size = New System.Drawing.Size(450, 20)
        flow3.Controls.Add(Me.chkResolutionLimitFunctionToSingleSelection)
        Me.chkResolutionDisableAutoLocking.Name = "chkResolutionDisableAutoLocking"
        Me.chkResolutionDisableAutoLocking.Text = "Resolution Disable Auto Locking"
        Me.chkResolutionDisableAutoLocking.Size = New System.Drawing.Size(450, 20)
        flow3.Controls.Add(Me.chkResolutionDisableAutoLocking)
        Me.chkResolutionSimpleMode.Name = "chkResolutionSimpleMode"
        Me.chkResolutionSimpleMode.Text = "Resolution Simple Mode"
        Me.chkResolutionSimpleMode.Size = New System.Drawing.Size(450, 20)
        flow3.Controls.Add(Me.chkResolutionSimpleMode)
        Me.chkResolutionOnlyControllingBoardCanUpdate.Name = "chkResolutionOnlyControllingBoardCanUpdate"
        Me.chkResolutionOnlyControllingBoardCanUpdate.Text = "Resolution Only Controlling Board Can Update"
        Me.chkResolutionOnlyControllingBoardCanUpdate.Size = New System.Drawing.Size(450, 20)
        flow3.Controls.Add(Me.chkResolutionOnlyControllingBoardCanUpdate)
        Me.chkResolutionOnlyControllingBoardCanUpdateToScheduled.Name = "chkResolutionOnlyControllingBoardCanUpdateToScheduled"
        Me.chkResolutionOnlyControllingBoardCanUpdateToScheduled.Text = "Resolution Only Controlling Board Can Update To Scheduled"
        Me.chkResolutionOnlyControllingBoardCanUpdateToScheduled.Size = New System.Drawing.Size(450, 20)
        flow3.Controls.Add(Me.chkResolutionOnlyControllingBoardCanUpdateToScheduled)
        Me.chkResolutionHideIDFromPublic.Name = "chkResolutionHideIDFromPublic"
        Me.chkResolutionHideIDFromPublic.Text = "Resolution Hide ID From Public"
        Me.chkResolutionHideIDFromPublic.Size = New System.Drawing.Size(450, 20)
        flow3.Controls.Add(Me.chkResolutionHideIDFromPublic)
        Me.chkPreviewInPDF.Name = "chkPreviewInPDF"
        Me.chkPreviewInPDF.Text = "Preview In PDF"
        Me.chkPreviewInPDF.Size = New System.Drawing.Size(450, 20)
        flow3.Controls.Add(Me.chkPreviewInPDF)
        Me.chkPassingVoteRequiredToAssignDocNum.Name = "chkPassingVoteRequiredToAssignDocNum"
        Me.chkPassingVoteRequiredToAssignDocNum.Text = "Passing Vote Required To Assign Doc Num"
        Me.chkPassingVoteRequiredToAssignDocNum.Size = New System.Drawing.Size(450, 20)
        flow3.Controls.Add(Me.chkPassingVoteRequiredToAssignDocNum)
        Me.pgeResolutions.Controls.Add(flow3)
        Me.pgeResolutions.Name = "pgeResolutions"
        UltraTab3.Key = "Resolutions"
        UltraTab3.Text = "Resolutions"
        UltraTab3.TabPage = Me.pgeResolutions
        Me.tabMain.Controls.Add(Me.pgeResolutions)
        Me.tabMain.Tabs.Add(UltraTab3)
        '
        'pgeWorkflow
        '
        flow4.AutoScroll = True
        flow4.Dock = System.Windows.Forms.DockStyle.Fill
        flow4.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow4.WrapContents = False
        Me.chkWorkflowEnforceOrder.Name = "chkWorkflowEnforceOrder"
        Me.chkWorkflowEnforceOrder.Text = "Workflow Enforce Order"
        Me.chkWorkflowEnforceOrder.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.chkWorkflowEnforceOrder)
        Me.lblWorkItemDescriptions.Name = "lblWorkItemDescriptions"
        Me.lblWorkItemDescriptions.Text = "Work Item Descriptions"
        Me.lblWorkItemDescriptions.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.lblWorkItemDescriptions)
        Me.txtWorkItemDescriptions.Name = "txtWorkItemDescriptions"
        Me.txtWorkItemDescriptions.Size = New System.Drawing.Size(300, 21)
        flow4.Controls.Add(Me.txtWorkItemDescriptions)
        Me.chkWorkflowEnforceDueDate.Name = "chkWorkflowEnforceDueDate"
        Me.chkWorkflowEnforceDueDate.Text = "Workflow Enforce Due Date"
        Me.chkWorkflowEnforceDueDate.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.chkWorkflowEnforceDueDate)
        Me.chkWorkflowUseHierarchy.Name = "chkWorkflowUseHierarchy"
        Me.chkWorkflowUseHierarchy.Text = "Workflow Use Hierarchy"
        Me.chkWorkflowUseHierarchy.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.chkWorkflowUseHierarchy)
        Me.lblWorkflowDefaultRejectTo.Name = "lblWorkflowDefaultRejectTo"
        Me.lblWorkflowDefaultRejectTo.Text = "Workflow Default Reject To"
        Me.lblWorkflowDefaultRejectTo.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.lblWorkflowDefaultRejectTo)
        Me.cboWorkflowDefaultRejectTo.Name = "cboWorkflowDefaultRejectTo"
        Me.cboWorkflowDefaultRejectTo.Size = New System.Drawing.Size(300, 21)
        flow4.Controls.Add(Me.cboWorkflowDefaultRejectTo)
        Me.lblWorkflowEmailMethod.Name = "lblWorkflowEmailMethod"
        Me.lblWorkflowEmailMethod.Text = "Workflow Email Method"
        Me.lblWorkflowEmailMethod.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.lblWorkflowEmailMethod)
        Me.cboWorkflowEmailMethod.Name = "cboWorkflowEmailMethod"
        Me.cboWorkflowEmailMethod.Size = New System.Drawing.Size(300, 21)
        flow4.Controls.Add(Me.cboWorkflowEmailMethod)
        Me.txtWorkFlowEmailPrefix.Name = "txtWorkFlowEmailPrefix"
        Me.txtWorkFlowEmailPrefix.Size = New System.Drawing.Size(300, 21)
        lblCaption5.AutoSize = True
        lblCaption5.Text = "Work Flow Email Prefix"
        flow4.Controls.Add(lblCaption5)
        flow4.Controls.Add(Me.txtWorkFlowEmailPrefix)
        Me.chkWorkflowEnableTrackChangesOnSubmit.Name = "chkWorkflowEnableTrackChangesOnSubmit"
        Me.chkWorkflowEnableTrackChangesOnSubmit.Text = "Workflow Enable Track Changes On Submit"
        Me.chkWorkflowEnableTrackChangesOnSubmit.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.chkWorkflowEnableTrackChangesOnSubmit)
        Me.cboSignatureFontName.Name = "cboSignatureFontName"
        Me.cboSignatureFontName.Size = New System.Drawing.Size(300, 21)
        lblCaption6.AutoSize = True
        lblCaption6.Text = "Signature Font Name"
        flow4.Controls.Add(lblCaption6)
        flow4.Controls.Add(Me.cboSignatureFontName)
        Me.cboSignatureFontSize.Name = "cboSignatureFontSize"
        Me.cboSignatureFontSize.Size = New System.Drawing.Size(300, 21)
        lblCaption7.AutoSize = True
        lblCaption7.Text = "Signature Font Size"
        flow4.Controls.Add(lblCaption7)
        flow4.Controls.Add(Me.cboSignatureFontSize)
        Me.chkLegislativeFileRequirePlacement.Name = "chkLegislativeFileRequirePlacement"
        Me.chkLegislativeFileRequirePlacement.Text = "Legislative File Require Placement"
        Me.chkLegislativeFileRequirePlacement.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.chkLegislativeFileRequirePlacement)
        Me.chkWorkflowAllowDeleteInDraft.Name = "chkWorkflowAllowDeleteInDraft"
        Me.chkWorkflowAllowDeleteInDraft.Text = "Workflow Allow Delete In Draft"
        Me.chkWorkflowAllowDeleteInDraft.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.chkWorkflowAllowDeleteInDraft)
        Me.chkLimitEditingtoCurrentStage.Name = "chkLimitEditingtoCurrentStage"
        Me.chkLimitEditingtoCurrentStage.Text = "Limit Editingto Current Stage"
        Me.chkLimitEditingtoCurrentStage.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.chkLimitEditingtoCurrentStage)
        Me.lblFontPreviewSignature.Name = "lblFontPreviewSignature"
        Me.lblFontPreviewSignature.Text = "Font Preview Signature"
        Me.lblFontPreviewSignature.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.lblFontPreviewSignature)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.Label1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.Label3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.Label4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.Label5)
        Me.LblTab11.Name = "LblTab11"
        Me.LblTab11.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.LblTab11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.Label7)
        Me.lblPasswordLength.Name = "lblPasswordLength"
        Me.lblPasswordLength.Text = "Password Length"
        Me.lblPasswordLength.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.lblPasswordLength)
        Me.lblPWStrngth.Name = "lblPWStrngth"
        Me.lblPWStrngth.Text = "PW Strngth"
        Me.lblPWStrngth.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.lblPWStrngth)
        Me.lblNotifyUserDays.Name = "lblNotifyUserDays"
        Me.lblNotifyUserDays.Text = "Notify User Days"
        Me.lblNotifyUserDays.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.lblNotifyUserDays)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.Label6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.Label10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.Label12)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.Label29)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.Label36)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.Label43)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.Label44)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.Label41)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.Label42)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(450, 20)
        flow4.Controls.Add(Me.Label37)
        Me.pgeWorkflow.Controls.Add(flow4)
        Me.pgeWorkflow.Name = "pgeWorkflow"
        UltraTab4.Key = "Workflow"
        UltraTab4.Text = "Workflow"
        UltraTab4.TabPage = Me.pgeWorkflow
        Me.tabMain.Controls.Add(Me.pgeWorkflow)
        Me.tabMain.Tabs.Add(UltraTab4)
        '
        'pgeSecurity
        '
        flow5.AutoScroll = True
        flow5.Dock = System.Windows.Forms.DockStyle.Fill
        flow5.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow5.WrapContents = False
        Me.txtUserAccountEmailPattern.Name = "txtUserAccountEmailPattern"
        Me.txtUserAccountEmailPattern.Size = New System.Drawing.Size(300, 21)
        lblCaption8.AutoSize = True
        lblCaption8.Text = "User Account Email Pattern"
        flow5.Controls.Add(lblCaption8)
        flow5.Controls.Add(Me.txtUserAccountEmailPattern)
        Me.txtUserAccountLoginNamePattern.Name = "txtUserAccountLoginNamePattern"
        Me.txtUserAccountLoginNamePattern.Size = New System.Drawing.Size(300, 21)
        lblCaption9.AutoSize = True
        lblCaption9.Text = "User Account Login Name Pattern"
        flow5.Controls.Add(lblCaption9)
        flow5.Controls.Add(Me.txtUserAccountLoginNamePattern)
        Me.txtSecurityDisableAfterDays.Name = "txtSecurityDisableAfterDays"
        Me.txtSecurityDisableAfterDays.Size = New System.Drawing.Size(300, 21)
        lblCaption10.AutoSize = True
        lblCaption10.Text = "Security Disable After Days"
        flow5.Controls.Add(lblCaption10)
        flow5.Controls.Add(Me.txtSecurityDisableAfterDays)
        Me.txtSecurityMinPasswordLength.Name = "txtSecurityMinPasswordLength"
        Me.txtSecurityMinPasswordLength.Size = New System.Drawing.Size(300, 21)
        lblCaption11.AutoSize = True
        lblCaption11.Text = "Security Min Password Length"
        flow5.Controls.Add(lblCaption11)
        flow5.Controls.Add(Me.txtSecurityMinPasswordLength)
        Me.txtSecurityPasswordExpiration.Name = "txtSecurityPasswordExpiration"
        Me.txtSecurityPasswordExpiration.Size = New System.Drawing.Size(300, 21)
        lblCaption12.AutoSize = True
        lblCaption12.Text = "Security Password Expiration"
        flow5.Controls.Add(lblCaption12)
        flow5.Controls.Add(Me.txtSecurityPasswordExpiration)
        Me.txtSecurityUserNotification.Name = "txtSecurityUserNotification"
        Me.txtSecurityUserNotification.Size = New System.Drawing.Size(300, 21)
        lblCaption13.AutoSize = True
        lblCaption13.Text = "Security User Notification"
        flow5.Controls.Add(lblCaption13)
        flow5.Controls.Add(Me.txtSecurityUserNotification)
        Me.txtSecurityFailedLoginAttemptLimit.Name = "txtSecurityFailedLoginAttemptLimit"
        Me.txtSecurityFailedLoginAttemptLimit.Size = New System.Drawing.Size(300, 21)
        lblCaption14.AutoSize = True
        lblCaption14.Text = "Security Failed Login Attempt Limit"
        flow5.Controls.Add(lblCaption14)
        flow5.Controls.Add(Me.txtSecurityFailedLoginAttemptLimit)
        Me.txtSecurityRememberedPasswords.Name = "txtSecurityRememberedPasswords"
        Me.txtSecurityRememberedPasswords.Size = New System.Drawing.Size(300, 21)
        lblCaption15.AutoSize = True
        lblCaption15.Text = "Security Remembered Passwords"
        flow5.Controls.Add(lblCaption15)
        flow5.Controls.Add(Me.txtSecurityRememberedPasswords)
        Me.cboSecurityPasswordStrength.Name = "cboSecurityPasswordStrength"
        Me.cboSecurityPasswordStrength.Size = New System.Drawing.Size(300, 21)
        lblCaption16.AutoSize = True
        lblCaption16.Text = "Security Password Strength"
        flow5.Controls.Add(lblCaption16)
        flow5.Controls.Add(Me.cboSecurityPasswordStrength)
        Me.userAccountSalutationCheckbox.Name = "userAccountSalutationCheckbox"
        Me.userAccountSalutationCheckbox.Text = "User Account Salutation"
        Me.userAccountSalutationCheckbox.Size = New System.Drawing.Size(450, 20)
        flow5.Controls.Add(Me.userAccountSalutationCheckbox)
        Me.lblPWStrengthDesc.Name = "lblPWStrengthDesc"
        Me.lblPWStrengthDesc.Text = "PW Strength Desc"
        Me.lblPWStrengthDesc.Size = New System.Drawing.Size(450, 20)
        flow5.Controls.Add(Me.lblPWStrengthDesc)
        Me.chkSecurityDisableAfterFails.Name = "chkSecurityDisableAfterFails"
        Me.chkSecurityDisableAfterFails.Text = "Security Disable After Fails"
        Me.chkSecurityDisableAfterFails.Size = New System.Drawing.Size(450, 20)
        flow5.Controls.Add(Me.chkSecurityDisableAfterFails)
        Me.chkSecurityDisableAfterDays.Name = "chkSecurityDisableAfterDays"
        Me.chkSecurityDisableAfterDays.Text = "Security Disable After Days"
        Me.chkSecurityDisableAfterDays.Size = New System.Drawing.Size(450, 20)
        flow5.Controls.Add(Me.chkSecurityDisableAfterDays)
        Me.chkSecurityPWExpire.Name = "chkSecurityPWExpire"
        Me.chkSecurityPWExpire.Text = "Security PW Expire"
        Me.chkSecurityPWExpire.Size = New System.Drawing.Size(450, 20)
        flow5.Controls.Add(Me.chkSecurityPWExpire)
        Me.chkSecurityRememberPWs.Name = "chkSecurityRememberPWs"
        Me.chkSecurityRememberPWs.Text = "Security Remember P Ws"
        Me.chkSecurityRememberPWs.Size = New System.Drawing.Size(450, 20)
        flow5.Controls.Add(Me.chkSecurityRememberPWs)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(450, 20)
        flow5.Controls.Add(Me.Label69)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(450, 20)
        flow5.Controls.Add(Me.Label70)
        Me.pgeSecurity.Controls.Add(flow5)
        Me.pgeSecurity.Name = "pgeSecurity"
        UltraTab5.Key = "Security"
        UltraTab5.Text = "Security"
        UltraTab5.TabPage = Me.pgeSecurity
        Me.tabMain.Controls.Add(Me.pgeSecurity)
        Me.tabMain.Tabs.Add(UltraTab5)
        '
        'pgeMediaTraq
        '
        flow6.AutoScroll = True
        flow6.Dock = System.Windows.Forms.DockStyle.Fill
        flow6.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow6.WrapContents = False
        Me.chkMediaEnableDownload.Name = "chkMediaEnableDownload"
        Me.chkMediaEnableDownload.Text = "Media Enable Download"
        Me.chkMediaEnableDownload.Size = New System.Drawing.Size(450, 20)
        flow6.Controls.Add(Me.chkMediaEnableDownload)
        Me.chkEnableJWPlayer.Name = "chkEnableJWPlayer"
        Me.chkEnableJWPlayer.Text = "Enable JW Player"
        Me.chkEnableJWPlayer.Size = New System.Drawing.Size(450, 20)
        flow6.Controls.Add(Me.chkEnableJWPlayer)
        Me.chkEnableG3AutoUpdates.Name = "chkEnableG3AutoUpdates"
        Me.chkEnableG3AutoUpdates.Text = "Enable G3 Auto Updates"
        Me.chkEnableG3AutoUpdates.Size = New System.Drawing.Size(450, 20)
        flow6.Controls.Add(Me.chkEnableG3AutoUpdates)
        Me.cboEncoderPreset.Name = "cboEncoderPreset"
        Me.cboEncoderPreset.Size = New System.Drawing.Size(300, 21)
        lblCaption17.AutoSize = True
        lblCaption17.Text = "Encoder Preset"
        flow6.Controls.Add(lblCaption17)
        flow6.Controls.Add(Me.cboEncoderPreset)
        Me.chkEnableLiveMeetingDVR.Name = "chkEnableLiveMeetingDVR"
        Me.chkEnableLiveMeetingDVR.Text = "Enable Live Meeting DVR"
        Me.chkEnableLiveMeetingDVR.Size = New System.Drawing.Size(450, 20)
        flow6.Controls.Add(Me.chkEnableLiveMeetingDVR)
        Me.chkEnableLiveMeetingLevels.Name = "chkEnableLiveMeetingLevels"
        Me.chkEnableLiveMeetingLevels.Text = "Enable Live Meeting Levels"
        Me.chkEnableLiveMeetingLevels.Size = New System.Drawing.Size(450, 20)
        flow6.Controls.Add(Me.chkEnableLiveMeetingLevels)
        Me.chkEnable24x7DVR.Name = "chkEnable24x7DVR"
        Me.chkEnable24x7DVR.Text = "Enable24x7 DVR"
        Me.chkEnable24x7DVR.Size = New System.Drawing.Size(450, 20)
        flow6.Controls.Add(Me.chkEnable24x7DVR)
        Me.chkEnable24x7Levels.Name = "chkEnable24x7Levels"
        Me.chkEnable24x7Levels.Text = "Enable24x7 Levels"
        Me.chkEnable24x7Levels.Size = New System.Drawing.Size(450, 20)
        flow6.Controls.Add(Me.chkEnable24x7Levels)
        Me.chkEnableAutoPointSync.Name = "chkEnableAutoPointSync"
        Me.chkEnableAutoPointSync.Text = "Enable Auto Point Sync"
        Me.chkEnableAutoPointSync.Size = New System.Drawing.Size(450, 20)
        flow6.Controls.Add(Me.chkEnableAutoPointSync)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(450, 20)
        flow6.Controls.Add(Me.Label143)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(450, 20)
        flow6.Controls.Add(Me.Label142)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(450, 20)
        flow6.Controls.Add(Me.Label141)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(450, 20)
        flow6.Controls.Add(Me.Label140)
        Me.pgeMediaTraq.Controls.Add(flow6)
        Me.pgeMediaTraq.Name = "pgeMediaTraq"
        UltraTab6.Key = "Civic Streaming"
        UltraTab6.Text = "Civic Streaming"
        UltraTab6.TabPage = Me.pgeMediaTraq
        Me.tabMain.Controls.Add(Me.pgeMediaTraq)
        Me.tabMain.Tabs.Add(UltraTab6)
        '
        'pgeApplication
        '
        flow7.AutoScroll = True
        flow7.Dock = System.Windows.Forms.DockStyle.Fill
        flow7.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow7.WrapContents = False
        Me.chkDisableProperCasingGlobal.Name = "chkDisableProperCasingGlobal"
        Me.chkDisableProperCasingGlobal.Text = "Disable Proper Casing Global"
        Me.chkDisableProperCasingGlobal.Size = New System.Drawing.Size(450, 20)
        flow7.Controls.Add(Me.chkDisableProperCasingGlobal)
        Me.chkEmailDashboardEnabled.Name = "chkEmailDashboardEnabled"
        Me.chkEmailDashboardEnabled.Text = "Email Dashboard Enabled"
        Me.chkEmailDashboardEnabled.Size = New System.Drawing.Size(450, 20)
        flow7.Controls.Add(Me.chkEmailDashboardEnabled)
        Me.cboPDFCompressionLevel.Name = "cboPDFCompressionLevel"
        Me.cboPDFCompressionLevel.Size = New System.Drawing.Size(300, 21)
        lblCaption18.AutoSize = True
        lblCaption18.Text = "PDF Compression Level"
        flow7.Controls.Add(lblCaption18)
        flow7.Controls.Add(Me.cboPDFCompressionLevel)
        Me.dtApplicationLiveDate.Name = "dtApplicationLiveDate"
        Me.dtApplicationLiveDate.Size = New System.Drawing.Size(300, 21)
        lblCaption19.AutoSize = True
        lblCaption19.Text = "Application Live Date"
        flow7.Controls.Add(lblCaption19)
        flow7.Controls.Add(Me.dtApplicationLiveDate)
        Me.chkCommunicationsEnabledOnlyForClerks.Name = "chkCommunicationsEnabledOnlyForClerks"
        Me.chkCommunicationsEnabledOnlyForClerks.Text = "Communications Enabled Only For Clerks"
        Me.chkCommunicationsEnabledOnlyForClerks.Size = New System.Drawing.Size(450, 20)
        flow7.Controls.Add(Me.chkCommunicationsEnabledOnlyForClerks)
        Me.lblDefaultSearchLimit.Name = "lblDefaultSearchLimit"
        Me.lblDefaultSearchLimit.Text = "Default Search Limit"
        Me.lblDefaultSearchLimit.Size = New System.Drawing.Size(450, 20)
        flow7.Controls.Add(Me.lblDefaultSearchLimit)
        Me.txtDefaultSearchLimit.Name = "txtDefaultSearchLimit"
        Me.txtDefaultSearchLimit.Size = New System.Drawing.Size(300, 21)
        flow7.Controls.Add(Me.txtDefaultSearchLimit)
        Me.txtClerkSecurityPassword.Name = "txtClerkSecurityPassword"
        Me.txtClerkSecurityPassword.Size = New System.Drawing.Size(300, 21)
        lblCaption20.AutoSize = True
        lblCaption20.Text = "Clerk Security Password"
        flow7.Controls.Add(lblCaption20)
        flow7.Controls.Add(Me.txtClerkSecurityPassword)
        Me.lblSecurityPasswordConfirm.Name = "lblSecurityPasswordConfirm"
        Me.lblSecurityPasswordConfirm.Text = "Security Password Confirm"
        Me.lblSecurityPasswordConfirm.Size = New System.Drawing.Size(450, 20)
        flow7.Controls.Add(Me.lblSecurityPasswordConfirm)
        Me.txtClerkSecurityPasswordConfirm.Name = "txtClerkSecurityPasswordConfirm"
        Me.txtClerkSecurityPasswordConfirm.Size = New System.Drawing.Size(300, 21)
        lblCaption21.AutoSize = True
        lblCaption21.Text = "Clerk Security Password Confirm"
        flow7.Controls.Add(lblCaption21)
        flow7.Controls.Add(Me.txtClerkSecurityPasswordConfirm)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(450, 20)
        flow7.Controls.Add(Me.Label45)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(450, 20)
        flow7.Controls.Add(Me.Label46)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(450, 20)
        flow7.Controls.Add(Me.Label47)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(450, 20)
        flow7.Controls.Add(Me.Label51)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(450, 20)
        flow7.Controls.Add(Me.Label52)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(450, 20)
        flow7.Controls.Add(Me.Label50)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(450, 20)
        flow7.Controls.Add(Me.Label53)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(450, 20)
        flow7.Controls.Add(Me.Label28)
        Me.lblSignatureFont.Name = "lblSignatureFont"
        Me.lblSignatureFont.Text = "Signature Font"
        Me.lblSignatureFont.Size = New System.Drawing.Size(450, 20)
        flow7.Controls.Add(Me.lblSignatureFont)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(450, 20)
        flow7.Controls.Add(Me.Label54)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(450, 20)
        flow7.Controls.Add(Me.Label55)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(450, 20)
        flow7.Controls.Add(Me.Label56)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(450, 20)
        flow7.Controls.Add(Me.Label57)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(450, 20)
        flow7.Controls.Add(Me.Label58)
        Me.lnkDeletePriorToLive.Name = "lnkDeletePriorToLive"
        Me.lnkDeletePriorToLive.Text = "Delete items prior to the live date..."
        Me.lnkDeletePriorToLive.Size = New System.Drawing.Size(450, 20)
        flow7.Controls.Add(Me.lnkDeletePriorToLive)
        Me.pgeApplication.Controls.Add(flow7)
        Me.pgeApplication.Name = "pgeApplication"
        UltraTab7.Key = "Application"
        UltraTab7.Text = "Application"
        UltraTab7.TabPage = Me.pgeApplication
        Me.tabMain.Controls.Add(Me.pgeApplication)
        Me.tabMain.Tabs.Add(UltraTab7)
        '
        'pgeLoginMessage
        '
        flow8.AutoScroll = True
        flow8.Dock = System.Windows.Forms.DockStyle.Fill
        flow8.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow8.WrapContents = False
        Me.lblLoginMessageTitle.Name = "lblLoginMessageTitle"
        Me.lblLoginMessageTitle.Text = "Login Message Title"
        Me.lblLoginMessageTitle.Size = New System.Drawing.Size(450, 20)
        flow8.Controls.Add(Me.lblLoginMessageTitle)
        Me.txtLoginMessageTitle.Name = "txtLoginMessageTitle"
        Me.txtLoginMessageTitle.Size = New System.Drawing.Size(300, 21)
        flow8.Controls.Add(Me.txtLoginMessageTitle)
        Me.lblLoginMessageText.Name = "lblLoginMessageText"
        Me.lblLoginMessageText.Text = "Login Message Text"
        Me.lblLoginMessageText.Size = New System.Drawing.Size(450, 20)
        flow8.Controls.Add(Me.lblLoginMessageText)
        Me.txtLoginMessageText.Name = "txtLoginMessageText"
        Me.txtLoginMessageText.Size = New System.Drawing.Size(300, 21)
        flow8.Controls.Add(Me.txtLoginMessageText)
        Me.lblLoginMessageExpiration.Name = "lblLoginMessageExpiration"
        Me.lblLoginMessageExpiration.Text = "Login Message Expiration"
        Me.lblLoginMessageExpiration.Size = New System.Drawing.Size(450, 20)
        flow8.Controls.Add(Me.lblLoginMessageExpiration)
        Me.dtLoginMessageExpiration.Name = "dtLoginMessageExpiration"
        Me.dtLoginMessageExpiration.Size = New System.Drawing.Size(300, 21)
        flow8.Controls.Add(Me.dtLoginMessageExpiration)
        Me.pgeLoginMessage.Controls.Add(flow8)
        Me.pgeLoginMessage.Name = "pgeLoginMessage"
        UltraTab8.Key = "LoginMessage"
        UltraTab8.Text = "Login Message"
        UltraTab8.TabPage = Me.pgeLoginMessage
        Me.tabMain.Controls.Add(Me.pgeLoginMessage)
        Me.tabMain.Tabs.Add(UltraTab8)
        '
        'pgeWebPortalMessages
        '
        flow9.AutoScroll = True
        flow9.Dock = System.Windows.Forms.DockStyle.Fill
        flow9.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow9.WrapContents = False
        Me.lblAgencyMessage.Name = "lblAgencyMessage"
        Me.lblAgencyMessage.Text = "Agency Message"
        Me.lblAgencyMessage.Size = New System.Drawing.Size(450, 20)
        flow9.Controls.Add(Me.lblAgencyMessage)
        Me.txtAgencyMessage.Name = "txtAgencyMessage"
        Me.txtAgencyMessage.Size = New System.Drawing.Size(300, 21)
        flow9.Controls.Add(Me.txtAgencyMessage)
        Me.txtWebPortalFooter.Name = "txtWebPortalFooter"
        Me.txtWebPortalFooter.Size = New System.Drawing.Size(300, 21)
        lblCaption22.AutoSize = True
        lblCaption22.Text = "Web Portal Footer"
        flow9.Controls.Add(lblCaption22)
        flow9.Controls.Add(Me.txtWebPortalFooter)
        Me.txtAgencyInstructions.Name = "txtAgencyInstructions"
        Me.txtAgencyInstructions.Size = New System.Drawing.Size(300, 21)
        lblCaption23.AutoSize = True
        lblCaption23.Text = "Agency Instructions"
        flow9.Controls.Add(lblCaption23)
        flow9.Controls.Add(Me.txtAgencyInstructions)
        Me.chkShowMeetingGroupMessageOnBoardsPlus.Name = "chkShowMeetingGroupMessageOnBoardsPlus"
        Me.chkShowMeetingGroupMessageOnBoardsPlus.Text = "Show Meeting Group Message On Boards Plus"
        Me.chkShowMeetingGroupMessageOnBoardsPlus.Size = New System.Drawing.Size(450, 20)
        flow9.Controls.Add(Me.chkShowMeetingGroupMessageOnBoardsPlus)
        Me.pgeWebPortalMessages.Controls.Add(flow9)
        Me.pgeWebPortalMessages.Name = "pgeWebPortalMessages"
        UltraTab9.Key = "WebPortalMessages"
        UltraTab9.Text = "Web Portal Messages"
        UltraTab9.TabPage = Me.pgeWebPortalMessages
        Me.tabMain.Controls.Add(Me.pgeWebPortalMessages)
        Me.tabMain.Tabs.Add(UltraTab9)
        '
        'pgeWebPortalVisibility
        '
        flow10.AutoScroll = True
        flow10.Dock = System.Windows.Forms.DockStyle.Fill
        flow10.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow10.WrapContents = False
        Me.chkWebPortalHideAttachments.Name = "chkWebPortalHideAttachments"
        Me.chkWebPortalHideAttachments.Text = "Web Portal Hide Attachments"
        Me.chkWebPortalHideAttachments.Size = New System.Drawing.Size(450, 20)
        flow10.Controls.Add(Me.chkWebPortalHideAttachments)
        Me.chkWebPortalHideFullPackets.Name = "chkWebPortalHideFullPackets"
        Me.chkWebPortalHideFullPackets.Text = "Web Portal Hide Full Packets"
        Me.chkWebPortalHideFullPackets.Size = New System.Drawing.Size(450, 20)
        flow10.Controls.Add(Me.chkWebPortalHideFullPackets)
        Me.chkWebPortalHideRegistration.Name = "chkWebPortalHideRegistration"
        Me.chkWebPortalHideRegistration.Text = "Web Portal Hide Registration"
        Me.chkWebPortalHideRegistration.Size = New System.Drawing.Size(450, 20)
        flow10.Controls.Add(Me.chkWebPortalHideRegistration)
        Me.chkWebPortalHideOtherAgencies.Name = "chkWebPortalHideOtherAgencies"
        Me.chkWebPortalHideOtherAgencies.Text = "Web Portal Hide Other Agencies"
        Me.chkWebPortalHideOtherAgencies.Size = New System.Drawing.Size(450, 20)
        flow10.Controls.Add(Me.chkWebPortalHideOtherAgencies)
        Me.chkWebPortalMeetingOutlineShowComments.Name = "chkWebPortalMeetingOutlineShowComments"
        Me.chkWebPortalMeetingOutlineShowComments.Text = "Web Portal Meeting Outline Show Comments"
        Me.chkWebPortalMeetingOutlineShowComments.Size = New System.Drawing.Size(450, 20)
        flow10.Controls.Add(Me.chkWebPortalMeetingOutlineShowComments)
        Me.chkWebPortalMeetingOutlineShowDiscussion.Name = "chkWebPortalMeetingOutlineShowDiscussion"
        Me.chkWebPortalMeetingOutlineShowDiscussion.Text = "Web Portal Meeting Outline Show Discussion"
        Me.chkWebPortalMeetingOutlineShowDiscussion.Size = New System.Drawing.Size(450, 20)
        flow10.Controls.Add(Me.chkWebPortalMeetingOutlineShowDiscussion)
        Me.chkWebPortalMeetingOutlineShowDocComments.Name = "chkWebPortalMeetingOutlineShowDocComments"
        Me.chkWebPortalMeetingOutlineShowDocComments.Text = "Web Portal Meeting Outline Show Doc Comments"
        Me.chkWebPortalMeetingOutlineShowDocComments.Size = New System.Drawing.Size(450, 20)
        flow10.Controls.Add(Me.chkWebPortalMeetingOutlineShowDocComments)
        Me.chkWebPortalMeetingOutlineShowBody.Name = "chkWebPortalMeetingOutlineShowBody"
        Me.chkWebPortalMeetingOutlineShowBody.Text = "Web Portal Meeting Outline Show Body"
        Me.chkWebPortalMeetingOutlineShowBody.Size = New System.Drawing.Size(450, 20)
        flow10.Controls.Add(Me.chkWebPortalMeetingOutlineShowBody)
        Me.chkWebPortalMeetingOutlineShowDocID.Name = "chkWebPortalMeetingOutlineShowDocID"
        Me.chkWebPortalMeetingOutlineShowDocID.Text = "Web Portal Meeting Outline Show Doc ID"
        Me.chkWebPortalMeetingOutlineShowDocID.Size = New System.Drawing.Size(450, 20)
        flow10.Controls.Add(Me.chkWebPortalMeetingOutlineShowDocID)
        Me.chkWebPortalMeetingOutlineShowVoteResult.Name = "chkWebPortalMeetingOutlineShowVoteResult"
        Me.chkWebPortalMeetingOutlineShowVoteResult.Text = "Web Portal Meeting Outline Show Vote Result"
        Me.chkWebPortalMeetingOutlineShowVoteResult.Size = New System.Drawing.Size(450, 20)
        flow10.Controls.Add(Me.chkWebPortalMeetingOutlineShowVoteResult)
        Me.cboWebPortalVoteHistory.Name = "cboWebPortalVoteHistory"
        Me.cboWebPortalVoteHistory.Size = New System.Drawing.Size(300, 21)
        lblCaption24.AutoSize = True
        lblCaption24.Text = "Web Portal Vote History"
        flow10.Controls.Add(lblCaption24)
        flow10.Controls.Add(Me.cboWebPortalVoteHistory)
        Me.cboWebPortalDiscussionVisibility.Name = "cboWebPortalDiscussionVisibility"
        Me.cboWebPortalDiscussionVisibility.Size = New System.Drawing.Size(300, 21)
        lblCaption25.AutoSize = True
        lblCaption25.Text = "Web Portal Discussion Visibility"
        flow10.Controls.Add(lblCaption25)
        flow10.Controls.Add(Me.cboWebPortalDiscussionVisibility)
        Me.cboWebPortalDiscussionNotification.Name = "cboWebPortalDiscussionNotification"
        Me.cboWebPortalDiscussionNotification.Size = New System.Drawing.Size(300, 21)
        lblCaption26.AutoSize = True
        lblCaption26.Text = "Web Portal Discussion Notification"
        flow10.Controls.Add(lblCaption26)
        flow10.Controls.Add(Me.cboWebPortalDiscussionNotification)
        Me.chkDisableDiscussionDelete.Name = "chkDisableDiscussionDelete"
        Me.chkDisableDiscussionDelete.Text = "Disable Discussion Delete"
        Me.chkDisableDiscussionDelete.Size = New System.Drawing.Size(450, 20)
        flow10.Controls.Add(Me.chkDisableDiscussionDelete)
        Me.cboWebPortalShowMinutesItemCommentsOnLegiFile.Name = "cboWebPortalShowMinutesItemCommentsOnLegiFile"
        Me.cboWebPortalShowMinutesItemCommentsOnLegiFile.Size = New System.Drawing.Size(300, 21)
        lblCaption27.AutoSize = True
        lblCaption27.Text = "Web Portal Show Minutes Item Comments On Legi File"
        flow10.Controls.Add(lblCaption27)
        flow10.Controls.Add(Me.cboWebPortalShowMinutesItemCommentsOnLegiFile)
        Me.txtWebPortalExcludedAttachmentFormatCSV.Name = "txtWebPortalExcludedAttachmentFormatCSV"
        Me.txtWebPortalExcludedAttachmentFormatCSV.Size = New System.Drawing.Size(300, 21)
        lblCaption28.AutoSize = True
        lblCaption28.Text = "Web Portal Excluded Attachment Format CSV"
        flow10.Controls.Add(lblCaption28)
        flow10.Controls.Add(Me.txtWebPortalExcludedAttachmentFormatCSV)
        Me.cboWebPortalLegiFileBodyVisibility.Name = "cboWebPortalLegiFileBodyVisibility"
        Me.cboWebPortalLegiFileBodyVisibility.Size = New System.Drawing.Size(300, 21)
        lblCaption29.AutoSize = True
        lblCaption29.Text = "Web Portal Legi File Body Visibility"
        flow10.Controls.Add(lblCaption29)
        flow10.Controls.Add(Me.cboWebPortalLegiFileBodyVisibility)
        Me.cboWebPortalLegiFileCommentsVisibility.Name = "cboWebPortalLegiFileCommentsVisibility"
        Me.cboWebPortalLegiFileCommentsVisibility.Size = New System.Drawing.Size(300, 21)
        lblCaption30.AutoSize = True
        lblCaption30.Text = "Web Portal Legi File Comments Visibility"
        flow10.Controls.Add(lblCaption30)
        flow10.Controls.Add(Me.cboWebPortalLegiFileCommentsVisibility)
        Me.cboWebPortalLegiFileDiscussionVisibility.Name = "cboWebPortalLegiFileDiscussionVisibility"
        Me.cboWebPortalLegiFileDiscussionVisibility.Size = New System.Drawing.Size(300, 21)
        lblCaption31.AutoSize = True
        lblCaption31.Text = "Web Portal Legi File Discussion Visibility"
        flow10.Controls.Add(lblCaption31)
        flow10.Controls.Add(Me.cboWebPortalLegiFileDiscussionVisibility)
        Me.dudWebPortalLegiFileBodySort.Name = "dudWebPortalLegiFileBodySort"
        Me.dudWebPortalLegiFileBodySort.Size = New System.Drawing.Size(300, 21)
        lblCaption32.AutoSize = True
        lblCaption32.Text = "Web Portal Legi File Body Sort"
        flow10.Controls.Add(lblCaption32)
        flow10.Controls.Add(Me.dudWebPortalLegiFileBodySort)
        Me.dudWebPortalLegiFileCommentsSort.Name = "dudWebPortalLegiFileCommentsSort"
        Me.dudWebPortalLegiFileCommentsSort.Size = New System.Drawing.Size(300, 21)
        lblCaption33.AutoSize = True
        lblCaption33.Text = "Web Portal Legi File Comments Sort"
        flow10.Controls.Add(lblCaption33)
        flow10.Controls.Add(Me.dudWebPortalLegiFileCommentsSort)
        Me.dudWebPortalLegiFileDiscussionSort.Name = "dudWebPortalLegiFileDiscussionSort"
        Me.dudWebPortalLegiFileDiscussionSort.Size = New System.Drawing.Size(300, 21)
        lblCaption34.AutoSize = True
        lblCaption34.Text = "Web Portal Legi File Discussion Sort"
        flow10.Controls.Add(lblCaption34)
        flow10.Controls.Add(Me.dudWebPortalLegiFileDiscussionSort)
        Me.cboLegiFileDiscussionVisibility.Name = "cboLegiFileDiscussionVisibility"
        Me.cboLegiFileDiscussionVisibility.Size = New System.Drawing.Size(450, 20)
        flow10.Controls.Add(Me.cboLegiFileDiscussionVisibility)
        Me.pgeWebPortalVisibility.Controls.Add(flow10)
        Me.pgeWebPortalVisibility.Name = "pgeWebPortalVisibility"
        UltraTab10.Key = "WebPortalVisibility"
        UltraTab10.Text = "Web Portal Visibility"
        UltraTab10.TabPage = Me.pgeWebPortalVisibility
        Me.tabMain.Controls.Add(Me.pgeWebPortalVisibility)
        Me.tabMain.Tabs.Add(UltraTab10)
        '
        'pgeCustomFields
        '
        flow11.AutoScroll = True
        flow11.Dock = System.Windows.Forms.DockStyle.Fill
        flow11.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow11.WrapContents = False
        Me.chkUserRefTextRequired1.Name = "chkUserRefTextRequired1"
        Me.chkUserRefTextRequired1.Text = "User Ref Text Required1"
        Me.chkUserRefTextRequired1.Size = New System.Drawing.Size(450, 20)
        flow11.Controls.Add(Me.chkUserRefTextRequired1)
        Me.txtUserRefText1.Name = "txtUserRefText1"
        Me.txtUserRefText1.Size = New System.Drawing.Size(300, 21)
        lblCaption35.AutoSize = True
        lblCaption35.Text = "User Ref Text1"
        flow11.Controls.Add(lblCaption35)
        flow11.Controls.Add(Me.txtUserRefText1)
        Me.chkUserRefTextRequired4.Name = "chkUserRefTextRequired4"
        Me.chkUserRefTextRequired4.Text = "User Ref Text Required4"
        Me.chkUserRefTextRequired4.Size = New System.Drawing.Size(450, 20)
        flow11.Controls.Add(Me.chkUserRefTextRequired4)
        Me.txtUserRefText4.Name = "txtUserRefText4"
        Me.txtUserRefText4.Size = New System.Drawing.Size(300, 21)
        lblCaption36.AutoSize = True
        lblCaption36.Text = "User Ref Text4"
        flow11.Controls.Add(lblCaption36)
        flow11.Controls.Add(Me.txtUserRefText4)
        Me.chkUserRefTextRequired3.Name = "chkUserRefTextRequired3"
        Me.chkUserRefTextRequired3.Text = "User Ref Text Required3"
        Me.chkUserRefTextRequired3.Size = New System.Drawing.Size(450, 20)
        flow11.Controls.Add(Me.chkUserRefTextRequired3)
        Me.txtUserRefText3.Name = "txtUserRefText3"
        Me.txtUserRefText3.Size = New System.Drawing.Size(300, 21)
        lblCaption37.AutoSize = True
        lblCaption37.Text = "User Ref Text3"
        flow11.Controls.Add(lblCaption37)
        flow11.Controls.Add(Me.txtUserRefText3)
        Me.chkUserRefTextRequired2.Name = "chkUserRefTextRequired2"
        Me.chkUserRefTextRequired2.Text = "User Ref Text Required2"
        Me.chkUserRefTextRequired2.Size = New System.Drawing.Size(450, 20)
        flow11.Controls.Add(Me.chkUserRefTextRequired2)
        Me.txtUserRefText2.Name = "txtUserRefText2"
        Me.txtUserRefText2.Size = New System.Drawing.Size(300, 21)
        lblCaption38.AutoSize = True
        lblCaption38.Text = "User Ref Text2"
        flow11.Controls.Add(lblCaption38)
        flow11.Controls.Add(Me.txtUserRefText2)
        Me.chkDepartmentRefTextRequired5.Name = "chkDepartmentRefTextRequired5"
        Me.chkDepartmentRefTextRequired5.Text = "Department Ref Text Required5"
        Me.chkDepartmentRefTextRequired5.Size = New System.Drawing.Size(450, 20)
        flow11.Controls.Add(Me.chkDepartmentRefTextRequired5)
        Me.txtDepartmentRefText5.Name = "txtDepartmentRefText5"
        Me.txtDepartmentRefText5.Size = New System.Drawing.Size(300, 21)
        lblCaption39.AutoSize = True
        lblCaption39.Text = "Department Ref Text5"
        flow11.Controls.Add(lblCaption39)
        flow11.Controls.Add(Me.txtDepartmentRefText5)
        Me.chkDepartmentRefTextRequired4.Name = "chkDepartmentRefTextRequired4"
        Me.chkDepartmentRefTextRequired4.Text = "Department Ref Text Required4"
        Me.chkDepartmentRefTextRequired4.Size = New System.Drawing.Size(450, 20)
        flow11.Controls.Add(Me.chkDepartmentRefTextRequired4)
        Me.txtDepartmentRefText4.Name = "txtDepartmentRefText4"
        Me.txtDepartmentRefText4.Size = New System.Drawing.Size(300, 21)
        lblCaption40.AutoSize = True
        lblCaption40.Text = "Department Ref Text4"
        flow11.Controls.Add(lblCaption40)
        flow11.Controls.Add(Me.txtDepartmentRefText4)
        Me.chkDepartmentRefTextRequired3.Name = "chkDepartmentRefTextRequired3"
        Me.chkDepartmentRefTextRequired3.Text = "Department Ref Text Required3"
        Me.chkDepartmentRefTextRequired3.Size = New System.Drawing.Size(450, 20)
        flow11.Controls.Add(Me.chkDepartmentRefTextRequired3)
        Me.txtDepartmentRefText3.Name = "txtDepartmentRefText3"
        Me.txtDepartmentRefText3.Size = New System.Drawing.Size(300, 21)
        lblCaption41.AutoSize = True
        lblCaption41.Text = "Department Ref Text3"
        flow11.Controls.Add(lblCaption41)
        flow11.Controls.Add(Me.txtDepartmentRefText3)
        Me.chkDepartmentRefTextRequired2.Name = "chkDepartmentRefTextRequired2"
        Me.chkDepartmentRefTextRequired2.Text = "Department Ref Text Required2"
        Me.chkDepartmentRefTextRequired2.Size = New System.Drawing.Size(450, 20)
        flow11.Controls.Add(Me.chkDepartmentRefTextRequired2)
        Me.txtDepartmentRefText2.Name = "txtDepartmentRefText2"
        Me.txtDepartmentRefText2.Size = New System.Drawing.Size(300, 21)
        lblCaption42.AutoSize = True
        lblCaption42.Text = "Department Ref Text2"
        flow11.Controls.Add(lblCaption42)
        flow11.Controls.Add(Me.txtDepartmentRefText2)
        Me.chkDepartmentRefTextRequired1.Name = "chkDepartmentRefTextRequired1"
        Me.chkDepartmentRefTextRequired1.Text = "Department Ref Text Required1"
        Me.chkDepartmentRefTextRequired1.Size = New System.Drawing.Size(450, 20)
        flow11.Controls.Add(Me.chkDepartmentRefTextRequired1)
        Me.txtDepartmentRefText1.Name = "txtDepartmentRefText1"
        Me.txtDepartmentRefText1.Size = New System.Drawing.Size(300, 21)
        lblCaption43.AutoSize = True
        lblCaption43.Text = "Department Ref Text1"
        flow11.Controls.Add(lblCaption43)
        flow11.Controls.Add(Me.txtDepartmentRefText1)
        Me.chkUserRefTextRequired5.Name = "chkUserRefTextRequired5"
        Me.chkUserRefTextRequired5.Text = "User Ref Text Required5"
        Me.chkUserRefTextRequired5.Size = New System.Drawing.Size(450, 20)
        flow11.Controls.Add(Me.chkUserRefTextRequired5)
        Me.txtUserRefText5.Name = "txtUserRefText5"
        Me.txtUserRefText5.Size = New System.Drawing.Size(300, 21)
        lblCaption44.AutoSize = True
        lblCaption44.Text = "User Ref Text5"
        flow11.Controls.Add(lblCaption44)
        flow11.Controls.Add(Me.txtUserRefText5)
        Me.pgeCustomFields.Controls.Add(flow11)
        Me.pgeCustomFields.Name = "pgeCustomFields"
        UltraTab11.Key = "CustomFields"
        UltraTab11.Text = "Custom Fields"
        UltraTab11.TabPage = Me.pgeCustomFields
        Me.tabMain.Controls.Add(Me.pgeCustomFields)
        Me.tabMain.Tabs.Add(UltraTab11)
        '
        'pgeWatermark
        '
        flow12.AutoScroll = True
        flow12.Dock = System.Windows.Forms.DockStyle.Fill
        flow12.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow12.WrapContents = False
        Me.cboWatermarkAlignment.Name = "cboWatermarkAlignment"
        Me.cboWatermarkAlignment.Size = New System.Drawing.Size(300, 21)
        lblCaption45.AutoSize = True
        lblCaption45.Text = "Watermark Alignment"
        flow12.Controls.Add(lblCaption45)
        flow12.Controls.Add(Me.cboWatermarkAlignment)
        Me.txtAttachmentWatermarkStatus.Name = "txtAttachmentWatermarkStatus"
        Me.txtAttachmentWatermarkStatus.Size = New System.Drawing.Size(300, 21)
        lblCaption46.AutoSize = True
        lblCaption46.Text = "Attachment Watermark Status"
        flow12.Controls.Add(lblCaption46)
        flow12.Controls.Add(Me.txtAttachmentWatermarkStatus)
        Me.txtAttachmentWatermarkDetailLine1.Name = "txtAttachmentWatermarkDetailLine1"
        Me.txtAttachmentWatermarkDetailLine1.Size = New System.Drawing.Size(300, 21)
        lblCaption47.AutoSize = True
        lblCaption47.Text = "Attachment Watermark Detail Line1"
        flow12.Controls.Add(lblCaption47)
        flow12.Controls.Add(Me.txtAttachmentWatermarkDetailLine1)
        Me.txtAttachmentWatermarkDetailLine2.Name = "txtAttachmentWatermarkDetailLine2"
        Me.txtAttachmentWatermarkDetailLine2.Size = New System.Drawing.Size(300, 21)
        lblCaption48.AutoSize = True
        lblCaption48.Text = "Attachment Watermark Detail Line2"
        flow12.Controls.Add(lblCaption48)
        flow12.Controls.Add(Me.txtAttachmentWatermarkDetailLine2)
        Me.txtAttachmentWatermarkXPos.Name = "txtAttachmentWatermarkXPos"
        Me.txtAttachmentWatermarkXPos.Size = New System.Drawing.Size(300, 21)
        lblCaption49.AutoSize = True
        lblCaption49.Text = "Attachment Watermark X Pos"
        flow12.Controls.Add(lblCaption49)
        flow12.Controls.Add(Me.txtAttachmentWatermarkXPos)
        Me.txtAttachmentWatermarkYPos.Name = "txtAttachmentWatermarkYPos"
        Me.txtAttachmentWatermarkYPos.Size = New System.Drawing.Size(300, 21)
        lblCaption50.AutoSize = True
        lblCaption50.Text = "Attachment Watermark Y Pos"
        flow12.Controls.Add(lblCaption50)
        flow12.Controls.Add(Me.txtAttachmentWatermarkYPos)
        Me.txtAttachmentWatermarkFont.Name = "txtAttachmentWatermarkFont"
        Me.txtAttachmentWatermarkFont.Size = New System.Drawing.Size(300, 21)
        lblCaption51.AutoSize = True
        lblCaption51.Text = "Attachment Watermark Font"
        flow12.Controls.Add(lblCaption51)
        flow12.Controls.Add(Me.txtAttachmentWatermarkFont)
        Me.txtAttachmentWatermarkRotation.Name = "txtAttachmentWatermarkRotation"
        Me.txtAttachmentWatermarkRotation.Size = New System.Drawing.Size(300, 21)
        lblCaption52.AutoSize = True
        lblCaption52.Text = "Attachment Watermark Rotation"
        flow12.Controls.Add(lblCaption52)
        flow12.Controls.Add(Me.txtAttachmentWatermarkRotation)
        Me.txtAttachmentWatermarkColor.Name = "txtAttachmentWatermarkColor"
        Me.txtAttachmentWatermarkColor.Size = New System.Drawing.Size(300, 21)
        lblCaption53.AutoSize = True
        lblCaption53.Text = "Attachment Watermark Color"
        flow12.Controls.Add(lblCaption53)
        flow12.Controls.Add(Me.txtAttachmentWatermarkColor)
        Me.chkAttachmentWatermarkShowAbove.Name = "chkAttachmentWatermarkShowAbove"
        Me.chkAttachmentWatermarkShowAbove.Text = "Attachment Watermark Show Above"
        Me.chkAttachmentWatermarkShowAbove.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.chkAttachmentWatermarkShowAbove)
        Me.lblWatermarkV.Name = "lblWatermarkV"
        Me.lblWatermarkV.Text = "Watermark V"
        Me.lblWatermarkV.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.lblWatermarkV)
        Me.lblWaterMarkH.Name = "lblWaterMarkH"
        Me.lblWaterMarkH.Text = "Water Mark H"
        Me.lblWaterMarkH.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.lblWaterMarkH)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label59)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label60)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label61)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label62)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label63)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label64)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label65)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label66)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label67)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label68)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label71)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label72)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label73)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label74)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label75)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label76)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label77)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label80)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label79)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label78)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label82)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label81)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label83)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.UltraLabel1)
        Me.lblAutoUpdateServerMinimum.Name = "lblAutoUpdateServerMinimum"
        Me.lblAutoUpdateServerMinimum.Text = "Auto Update Server Minimum"
        Me.lblAutoUpdateServerMinimum.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.lblAutoUpdateServerMinimum)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label84)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(450, 20)
        flow12.Controls.Add(Me.Label85)
        Me.btnColor.Name = "btnColor"
        Me.btnColor.Text = "..."
        Me.btnColor.Size = New System.Drawing.Size(120, 24)
        flow12.Controls.Add(Me.btnColor)
        Me.pgeWatermark.Controls.Add(flow12)
        Me.pgeWatermark.Name = "pgeWatermark"
        UltraTab12.Key = "Watermark"
        UltraTab12.Text = "Watermark"
        UltraTab12.TabPage = Me.pgeWatermark
        Me.tabMain.Controls.Add(Me.pgeWatermark)
        Me.tabMain.Tabs.Add(UltraTab12)
        '
        'pgeBatchTick
        '
        flow13.AutoScroll = True
        flow13.Dock = System.Windows.Forms.DockStyle.Fill
        flow13.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow13.WrapContents = False
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label86)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label87)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Text = "Path"
        Me.lblPath.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.lblPath)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label88)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label89)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label90)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label91)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label94)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label95)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label96)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label97)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label98)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label99)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label100)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label101)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label104)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label102)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label103)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.UltraLabel2)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label105)
        Me.pnlClerkInRoutingPermissions.Name = "pnlClerkInRoutingPermissions"
        Me.pnlClerkInRoutingPermissions.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.pnlClerkInRoutingPermissions)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label107)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label108)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label110)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label111)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(450, 20)
        flow13.Controls.Add(Me.Label93)
        Me.pgeBatchTick.Controls.Add(flow13)
        Me.pgeBatchTick.Name = "pgeBatchTick"
        UltraTab13.Key = "BatchTick"
        UltraTab13.Text = "Batch Tick"
        UltraTab13.TabPage = Me.pgeBatchTick
        Me.tabMain.Controls.Add(Me.pgeBatchTick)
        Me.tabMain.Tabs.Add(UltraTab13)
        '
        'pgeIntegration
        '
        flow14.AutoScroll = True
        flow14.Dock = System.Windows.Forms.DockStyle.Fill
        flow14.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow14.WrapContents = False
        Me.lblEDMSLinkName.Name = "lblEDMSLinkName"
        Me.lblEDMSLinkName.Text = "EDMS Link Name"
        Me.lblEDMSLinkName.Size = New System.Drawing.Size(450, 20)
        flow14.Controls.Add(Me.lblEDMSLinkName)
        Me.txtEDMSLinkName.Name = "txtEDMSLinkName"
        Me.txtEDMSLinkName.Size = New System.Drawing.Size(300, 21)
        flow14.Controls.Add(Me.txtEDMSLinkName)
        Me.lblEDMSLinkURL.Name = "lblEDMSLinkURL"
        Me.lblEDMSLinkURL.Text = "EDMS Link URL"
        Me.lblEDMSLinkURL.Size = New System.Drawing.Size(450, 20)
        flow14.Controls.Add(Me.lblEDMSLinkURL)
        Me.txtEDMSLinkURL.Name = "txtEDMSLinkURL"
        Me.txtEDMSLinkURL.Size = New System.Drawing.Size(300, 21)
        flow14.Controls.Add(Me.txtEDMSLinkURL)
        Me.lblEDMSLocalCopyFolder.Name = "lblEDMSLocalCopyFolder"
        Me.lblEDMSLocalCopyFolder.Text = "EDMS Local Copy Folder"
        Me.lblEDMSLocalCopyFolder.Size = New System.Drawing.Size(450, 20)
        flow14.Controls.Add(Me.lblEDMSLocalCopyFolder)
        Me.txtEDMSLocalCopyFolder.Name = "txtEDMSLocalCopyFolder"
        Me.txtEDMSLocalCopyFolder.Size = New System.Drawing.Size(300, 21)
        flow14.Controls.Add(Me.txtEDMSLocalCopyFolder)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(450, 20)
        flow14.Controls.Add(Me.Label92)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(450, 20)
        flow14.Controls.Add(Me.Label109)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(450, 20)
        flow14.Controls.Add(Me.Label106)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(450, 20)
        flow14.Controls.Add(Me.Label112)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(450, 20)
        flow14.Controls.Add(Me.Label113)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(450, 20)
        flow14.Controls.Add(Me.UltraLabel3)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(450, 20)
        flow14.Controls.Add(Me.Label115)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(450, 20)
        flow14.Controls.Add(Me.Label116)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(450, 20)
        flow14.Controls.Add(Me.Label26)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(450, 20)
        flow14.Controls.Add(Me.Label27)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(450, 20)
        flow14.Controls.Add(Me.Label114)
        Me.pgeIntegration.Controls.Add(flow14)
        Me.pgeIntegration.Name = "pgeIntegration"
        UltraTab14.Key = "Integration"
        UltraTab14.Text = "Integration"
        UltraTab14.TabPage = Me.pgeIntegration
        Me.tabMain.Controls.Add(Me.pgeIntegration)
        Me.tabMain.Tabs.Add(UltraTab14)
        '
        'pgeAccelaAutomation
        '
        flow15.AutoScroll = True
        flow15.Dock = System.Windows.Forms.DockStyle.Fill
        flow15.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow15.WrapContents = False
        Me.txtAccelaIntegrationUserName.Name = "txtAccelaIntegrationUserName"
        Me.txtAccelaIntegrationUserName.Size = New System.Drawing.Size(300, 21)
        lblCaption54.AutoSize = True
        lblCaption54.Text = "Accela Integration User Name"
        flow15.Controls.Add(lblCaption54)
        flow15.Controls.Add(Me.txtAccelaIntegrationUserName)
        Me.txtAccelaIntegrationPassword.Name = "txtAccelaIntegrationPassword"
        Me.txtAccelaIntegrationPassword.Size = New System.Drawing.Size(300, 21)
        lblCaption55.AutoSize = True
        lblCaption55.Text = "Accela Integration Password"
        flow15.Controls.Add(lblCaption55)
        flow15.Controls.Add(Me.txtAccelaIntegrationPassword)
        Me.txtAccelaIntegrationAgency.Name = "txtAccelaIntegrationAgency"
        Me.txtAccelaIntegrationAgency.Size = New System.Drawing.Size(300, 21)
        lblCaption56.AutoSize = True
        lblCaption56.Text = "Accela Integration Agency"
        flow15.Controls.Add(lblCaption56)
        flow15.Controls.Add(Me.txtAccelaIntegrationAgency)
        Me.cbEnvironment.Name = "cbEnvironment"
        Me.cbEnvironment.Size = New System.Drawing.Size(300, 21)
        lblCaption57.AutoSize = True
        lblCaption57.Text = "Environment"
        flow15.Controls.Add(lblCaption57)
        flow15.Controls.Add(Me.cbEnvironment)
        Me.cboAccelaIntegrationDefaultFileType.Name = "cboAccelaIntegrationDefaultFileType"
        Me.cboAccelaIntegrationDefaultFileType.Size = New System.Drawing.Size(300, 21)
        lblCaption58.AutoSize = True
        lblCaption58.Text = "Accela Integration Default File Type"
        flow15.Controls.Add(lblCaption58)
        flow15.Controls.Add(Me.cboAccelaIntegrationDefaultFileType)
        Me.cboAccelaIntegrationDefaultTemplate.Name = "cboAccelaIntegrationDefaultTemplate"
        Me.cboAccelaIntegrationDefaultTemplate.Size = New System.Drawing.Size(300, 21)
        lblCaption59.AutoSize = True
        lblCaption59.Text = "Accela Integration Default Template"
        flow15.Controls.Add(lblCaption59)
        flow15.Controls.Add(Me.cboAccelaIntegrationDefaultTemplate)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label117)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label118)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label119)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label122)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label123)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label121)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label120)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.UltraLabel4)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label125)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label127)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label126)
        Me.lnkTestCivicID.Name = "lnkTestCivicID"
        Me.lnkTestCivicID.Text = "Test Credentials"
        Me.lnkTestCivicID.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.lnkTestCivicID)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.UltraLabel5)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label128)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label124)
        Me.lblDiableSilverlight.Name = "lblDiableSilverlight"
        Me.lblDiableSilverlight.Text = "Diable Silverlight"
        Me.lblDiableSilverlight.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.lblDiableSilverlight)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.UltraLabel6)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label133)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label131)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label132)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label129)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label130)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.UltraLabel7)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.UltraLabel8)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label135)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label134)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label144)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label145)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(450, 20)
        flow15.Controls.Add(Me.Label146)
        Me.pgeAccelaAutomation.Controls.Add(flow15)
        Me.pgeAccelaAutomation.Name = "pgeAccelaAutomation"
        UltraTab15.Key = "AccelaAutomation"
        UltraTab15.Text = "Accela Automation"
        UltraTab15.TabPage = Me.pgeAccelaAutomation
        Me.tabMain.Controls.Add(Me.pgeAccelaAutomation)
        Me.tabMain.Tabs.Add(UltraTab15)
        '
        'pgeSpeakerSignup
        '
        flow16.AutoScroll = True
        flow16.Dock = System.Windows.Forms.DockStyle.Fill
        flow16.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow16.WrapContents = False
        Me.chkDefaultSpeakerSignupCommentRequired.Name = "chkDefaultSpeakerSignupCommentRequired"
        Me.chkDefaultSpeakerSignupCommentRequired.Text = "Default Speaker Signup Comment Required"
        Me.chkDefaultSpeakerSignupCommentRequired.Size = New System.Drawing.Size(450, 20)
        flow16.Controls.Add(Me.chkDefaultSpeakerSignupCommentRequired)
        Me.chkWebPortalAllowSpeakerSignup.Name = "chkWebPortalAllowSpeakerSignup"
        Me.chkWebPortalAllowSpeakerSignup.Text = "Web Portal Allow Speaker Signup"
        Me.chkWebPortalAllowSpeakerSignup.Size = New System.Drawing.Size(450, 20)
        flow16.Controls.Add(Me.chkWebPortalAllowSpeakerSignup)
        Me.txtWebPortalSpeakerSignupDue.Name = "txtWebPortalSpeakerSignupDue"
        Me.txtWebPortalSpeakerSignupDue.Size = New System.Drawing.Size(300, 21)
        lblCaption60.AutoSize = True
        lblCaption60.Text = "Web Portal Speaker Signup Due"
        flow16.Controls.Add(lblCaption60)
        flow16.Controls.Add(Me.txtWebPortalSpeakerSignupDue)
        Me.cboSpeakerSignupAutofillDefault.Name = "cboSpeakerSignupAutofillDefault"
        Me.cboSpeakerSignupAutofillDefault.Size = New System.Drawing.Size(300, 21)
        lblCaption61.AutoSize = True
        lblCaption61.Text = "Speaker Signup Autofill Default"
        flow16.Controls.Add(lblCaption61)
        flow16.Controls.Add(Me.cboSpeakerSignupAutofillDefault)
        Me.chkSpeakerSignupShowComments.Name = "chkSpeakerSignupShowComments"
        Me.chkSpeakerSignupShowComments.Text = "Speaker Signup Show Comments"
        Me.chkSpeakerSignupShowComments.Size = New System.Drawing.Size(450, 20)
        flow16.Controls.Add(Me.chkSpeakerSignupShowComments)
        Me.chkSpeakerSignupShowPosition.Name = "chkSpeakerSignupShowPosition"
        Me.chkSpeakerSignupShowPosition.Text = "Speaker Signup Show Position"
        Me.chkSpeakerSignupShowPosition.Size = New System.Drawing.Size(450, 20)
        flow16.Controls.Add(Me.chkSpeakerSignupShowPosition)
        Me.lblSpeakerDeadline1.Name = "lblSpeakerDeadline1"
        Me.lblSpeakerDeadline1.Text = "Speaker Deadline1"
        Me.lblSpeakerDeadline1.Size = New System.Drawing.Size(450, 20)
        flow16.Controls.Add(Me.lblSpeakerDeadline1)
        Me.lblSpeakerDeadline2.Name = "lblSpeakerDeadline2"
        Me.lblSpeakerDeadline2.Text = "Speaker Deadline2"
        Me.lblSpeakerDeadline2.Size = New System.Drawing.Size(450, 20)
        flow16.Controls.Add(Me.lblSpeakerDeadline2)
        Me.pgeSpeakerSignup.Controls.Add(flow16)
        Me.pgeSpeakerSignup.Name = "pgeSpeakerSignup"
        UltraTab16.Key = "SpeakerSignup"
        UltraTab16.Text = "Speaker Signup"
        UltraTab16.TabPage = Me.pgeSpeakerSignup
        Me.tabMain.Controls.Add(Me.pgeSpeakerSignup)
        Me.tabMain.Tabs.Add(UltraTab16)
        '
        'pgeWebPortalBoardsPlus
        '
        flow17.AutoScroll = True
        flow17.Dock = System.Windows.Forms.DockStyle.Fill
        flow17.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow17.WrapContents = False
        Me.cbWebPortalBoardsDetail.Name = "cbWebPortalBoardsDetail"
        Me.cbWebPortalBoardsDetail.Size = New System.Drawing.Size(300, 21)
        lblCaption62.AutoSize = True
        lblCaption62.Text = "Web Portal Boards Detail"
        flow17.Controls.Add(lblCaption62)
        flow17.Controls.Add(Me.cbWebPortalBoardsDetail)
        Me.cbWebPortalBoardsBio.Name = "cbWebPortalBoardsBio"
        Me.cbWebPortalBoardsBio.Size = New System.Drawing.Size(300, 21)
        lblCaption63.AutoSize = True
        lblCaption63.Text = "Web Portal Boards Bio"
        flow17.Controls.Add(lblCaption63)
        flow17.Controls.Add(Me.cbWebPortalBoardsBio)
        Me.cbWebPortalBoardsVotes.Name = "cbWebPortalBoardsVotes"
        Me.cbWebPortalBoardsVotes.Size = New System.Drawing.Size(300, 21)
        lblCaption64.AutoSize = True
        lblCaption64.Text = "Web Portal Boards Votes"
        flow17.Controls.Add(lblCaption64)
        flow17.Controls.Add(Me.cbWebPortalBoardsVotes)
        Me.cbWebPortalBoardsAttendance.Name = "cbWebPortalBoardsAttendance"
        Me.cbWebPortalBoardsAttendance.Size = New System.Drawing.Size(300, 21)
        lblCaption65.AutoSize = True
        lblCaption65.Text = "Web Portal Boards Attendance"
        flow17.Controls.Add(lblCaption65)
        flow17.Controls.Add(Me.cbWebPortalBoardsAttendance)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(450, 20)
        flow17.Controls.Add(Me.Label139)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(450, 20)
        flow17.Controls.Add(Me.Label138)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(450, 20)
        flow17.Controls.Add(Me.Label137)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(450, 20)
        flow17.Controls.Add(Me.Label136)
        Me.pgeWebPortalBoardsPlus.Controls.Add(flow17)
        Me.pgeWebPortalBoardsPlus.Name = "pgeWebPortalBoardsPlus"
        UltraTab17.Key = "WebPortalBoardsPlus"
        UltraTab17.Text = "Web Portal Boards Plus"
        UltraTab17.TabPage = Me.pgeWebPortalBoardsPlus
        Me.tabMain.Controls.Add(Me.pgeWebPortalBoardsPlus)
        Me.tabMain.Tabs.Add(UltraTab17)
        '
        'pgeAdmin
        '
        flow18.AutoScroll = True
        flow18.Dock = System.Windows.Forms.DockStyle.Fill
        flow18.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow18.WrapContents = False
        Me.chkAutoUpdateEnabled.Name = "chkAutoUpdateEnabled"
        Me.chkAutoUpdateEnabled.Text = "Auto Update Enabled"
        Me.chkAutoUpdateEnabled.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.chkAutoUpdateEnabled)
        Me.lblAutoUpdateRunAsUserName.Name = "lblAutoUpdateRunAsUserName"
        Me.lblAutoUpdateRunAsUserName.Text = "Auto Update Run As User Name"
        Me.lblAutoUpdateRunAsUserName.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.lblAutoUpdateRunAsUserName)
        Me.txtAutoUpdateRunAsUserName.Name = "txtAutoUpdateRunAsUserName"
        Me.txtAutoUpdateRunAsUserName.Size = New System.Drawing.Size(300, 21)
        flow18.Controls.Add(Me.txtAutoUpdateRunAsUserName)
        Me.lblAutoUpdateRunAsPassword.Name = "lblAutoUpdateRunAsPassword"
        Me.lblAutoUpdateRunAsPassword.Text = "Auto Update Run As Password"
        Me.lblAutoUpdateRunAsPassword.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.lblAutoUpdateRunAsPassword)
        Me.txtAutoUpdateRunAsPassword.Name = "txtAutoUpdateRunAsPassword"
        Me.txtAutoUpdateRunAsPassword.Size = New System.Drawing.Size(300, 21)
        flow18.Controls.Add(Me.txtAutoUpdateRunAsPassword)
        Me.lblRemoteAssistancePhone.Name = "lblRemoteAssistancePhone"
        Me.lblRemoteAssistancePhone.Text = "Remote Assistance Phone"
        Me.lblRemoteAssistancePhone.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.lblRemoteAssistancePhone)
        Me.txtRemoteAssistancePhone.Name = "txtRemoteAssistancePhone"
        Me.txtRemoteAssistancePhone.Size = New System.Drawing.Size(300, 21)
        flow18.Controls.Add(Me.txtRemoteAssistancePhone)
        Me.chkCustomHelp.Name = "chkCustomHelp"
        Me.chkCustomHelp.Text = "Custom Help"
        Me.chkCustomHelp.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.chkCustomHelp)
        Me.lblCustomHelpTitle.Name = "lblCustomHelpTitle"
        Me.lblCustomHelpTitle.Text = "Custom Help Title"
        Me.lblCustomHelpTitle.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.lblCustomHelpTitle)
        Me.txtCustomHelpTitle.Name = "txtCustomHelpTitle"
        Me.txtCustomHelpTitle.Size = New System.Drawing.Size(300, 21)
        flow18.Controls.Add(Me.txtCustomHelpTitle)
        Me.lblCustomHelpURL.Name = "lblCustomHelpURL"
        Me.lblCustomHelpURL.Text = "Custom Help URL"
        Me.lblCustomHelpURL.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.lblCustomHelpURL)
        Me.txtCustomHelpURL.Name = "txtCustomHelpURL"
        Me.txtCustomHelpURL.Size = New System.Drawing.Size(300, 21)
        flow18.Controls.Add(Me.txtCustomHelpURL)
        Me.chkDisableBetaEnhancements.Name = "chkDisableBetaEnhancements"
        Me.chkDisableBetaEnhancements.Text = "Disable Beta Enhancements"
        Me.chkDisableBetaEnhancements.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.chkDisableBetaEnhancements)
        Me.chkEnableFastGeneration.Name = "chkEnableFastGeneration"
        Me.chkEnableFastGeneration.Text = "Enable Fast Generation"
        Me.chkEnableFastGeneration.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.chkEnableFastGeneration)
        Me.chkEnableDocx.Name = "chkEnableDocx"
        Me.chkEnableDocx.Text = "Enable Docx"
        Me.chkEnableDocx.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.chkEnableDocx)
        Me.txtAutoUpdateMinimumOverride.Name = "txtAutoUpdateMinimumOverride"
        Me.txtAutoUpdateMinimumOverride.Size = New System.Drawing.Size(300, 21)
        lblCaption66.AutoSize = True
        lblCaption66.Text = "Auto Update Minimum Override"
        flow18.Controls.Add(lblCaption66)
        flow18.Controls.Add(Me.txtAutoUpdateMinimumOverride)
        Me.lblNoDomain.Name = "lblNoDomain"
        Me.lblNoDomain.Text = "No Domain"
        Me.lblNoDomain.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.lblNoDomain)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.Label13)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.Label11)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.Label14)
        Me.lblAutoUpdate.Name = "lblAutoUpdate"
        Me.lblAutoUpdate.Text = "Auto Update"
        Me.lblAutoUpdate.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.lblAutoUpdate)
        Me.lnkAutoUpdateRunAsTest.Name = "lnkAutoUpdateRunAsTest"
        Me.lnkAutoUpdateRunAsTest.Text = "Test"
        Me.lnkAutoUpdateRunAsTest.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.lnkAutoUpdateRunAsTest)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.Label21)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.Label22)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.Label23)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.Label24)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.Label25)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.Label18)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.Label19)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.Label48)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(450, 20)
        flow18.Controls.Add(Me.Label49)
        Me.pgeAdmin.Controls.Add(flow18)
        Me.pgeAdmin.Name = "pgeAdmin"
        UltraTab18.Key = "Admin"
        UltraTab18.Text = "Admin"
        UltraTab18.TabPage = Me.pgeAdmin
        Me.tabMain.Controls.Add(Me.pgeAdmin)
        Me.tabMain.Tabs.Add(UltraTab18)
        '
        'pgeAgency
        '
        flow19.AutoScroll = True
        flow19.Dock = System.Windows.Forms.DockStyle.Fill
        flow19.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow19.WrapContents = False
        Me.lblAgencyName.Name = "lblAgencyName"
        Me.lblAgencyName.Text = "Agency Name"
        Me.lblAgencyName.Size = New System.Drawing.Size(450, 20)
        flow19.Controls.Add(Me.lblAgencyName)
        Me.txtAgencyName.Name = "txtAgencyName"
        Me.txtAgencyName.Size = New System.Drawing.Size(300, 21)
        flow19.Controls.Add(Me.txtAgencyName)
        Me.txtAgencyAddress1.Name = "txtAgencyAddress1"
        Me.txtAgencyAddress1.Size = New System.Drawing.Size(300, 21)
        lblCaption67.AutoSize = True
        lblCaption67.Text = "Agency Address1"
        flow19.Controls.Add(lblCaption67)
        flow19.Controls.Add(Me.txtAgencyAddress1)
        Me.txtAgencyAddress2.Name = "txtAgencyAddress2"
        Me.txtAgencyAddress2.Size = New System.Drawing.Size(300, 21)
        lblCaption68.AutoSize = True
        lblCaption68.Text = "Agency Address2"
        flow19.Controls.Add(lblCaption68)
        flow19.Controls.Add(Me.txtAgencyAddress2)
        Me.txtAgencyAddressCity.Name = "txtAgencyAddressCity"
        Me.txtAgencyAddressCity.Size = New System.Drawing.Size(300, 21)
        lblCaption69.AutoSize = True
        lblCaption69.Text = "Agency Address City"
        flow19.Controls.Add(lblCaption69)
        flow19.Controls.Add(Me.txtAgencyAddressCity)
        Me.txtAgencyAddressState.Name = "txtAgencyAddressState"
        Me.txtAgencyAddressState.Size = New System.Drawing.Size(300, 21)
        lblCaption70.AutoSize = True
        lblCaption70.Text = "Agency Address State"
        flow19.Controls.Add(lblCaption70)
        flow19.Controls.Add(Me.txtAgencyAddressState)
        Me.txtAgencyAddressPostal.Name = "txtAgencyAddressPostal"
        Me.txtAgencyAddressPostal.Size = New System.Drawing.Size(300, 21)
        lblCaption71.AutoSize = True
        lblCaption71.Text = "Agency Address Postal"
        flow19.Controls.Add(lblCaption71)
        flow19.Controls.Add(Me.txtAgencyAddressPostal)
        Me.lblAgencyPhone.Name = "lblAgencyPhone"
        Me.lblAgencyPhone.Text = "Agency Phone"
        Me.lblAgencyPhone.Size = New System.Drawing.Size(450, 20)
        flow19.Controls.Add(Me.lblAgencyPhone)
        Me.txtAgencyPhone.Name = "txtAgencyPhone"
        Me.txtAgencyPhone.Size = New System.Drawing.Size(300, 21)
        flow19.Controls.Add(Me.txtAgencyPhone)
        Me.lblAgencyWebsite.Name = "lblAgencyWebsite"
        Me.lblAgencyWebsite.Text = "Agency Website"
        Me.lblAgencyWebsite.Size = New System.Drawing.Size(450, 20)
        flow19.Controls.Add(Me.lblAgencyWebsite)
        Me.txtAgencyWebsite.Name = "txtAgencyWebsite"
        Me.txtAgencyWebsite.Size = New System.Drawing.Size(300, 21)
        flow19.Controls.Add(Me.txtAgencyWebsite)
        Me.cboOperatingYearMonth.Name = "cboOperatingYearMonth"
        Me.cboOperatingYearMonth.Size = New System.Drawing.Size(300, 21)
        lblCaption72.AutoSize = True
        lblCaption72.Text = "Operating Year Month"
        flow19.Controls.Add(lblCaption72)
        flow19.Controls.Add(Me.cboOperatingYearMonth)
        Me.chkStickyNotPurge.Name = "chkStickyNotPurge"
        Me.chkStickyNotPurge.Text = "Sticky Not Purge"
        Me.chkStickyNotPurge.Size = New System.Drawing.Size(450, 20)
        flow19.Controls.Add(Me.chkStickyNotPurge)
        Me.txtStickyNotePurgeDays.Name = "txtStickyNotePurgeDays"
        Me.txtStickyNotePurgeDays.Size = New System.Drawing.Size(300, 21)
        lblCaption73.AutoSize = True
        lblCaption73.Text = "Sticky Note Purge Days"
        flow19.Controls.Add(lblCaption73)
        flow19.Controls.Add(Me.txtStickyNotePurgeDays)
        Me.chkCloseMeetingsAfterAccepted.Name = "chkCloseMeetingsAfterAccepted"
        Me.chkCloseMeetingsAfterAccepted.Text = "Close Meetings After Accepted"
        Me.chkCloseMeetingsAfterAccepted.Size = New System.Drawing.Size(450, 20)
        flow19.Controls.Add(Me.chkCloseMeetingsAfterAccepted)
        Me.txtCloseMeetingAfterMinutesAcceptedDays.Name = "txtCloseMeetingAfterMinutesAcceptedDays"
        Me.txtCloseMeetingAfterMinutesAcceptedDays.Size = New System.Drawing.Size(300, 21)
        lblCaption74.AutoSize = True
        lblCaption74.Text = "Close Meeting After Minutes Accepted Days"
        flow19.Controls.Add(lblCaption74)
        flow19.Controls.Add(Me.txtCloseMeetingAfterMinutesAcceptedDays)
        Me.chkCloseMeetingsAfterFinalized.Name = "chkCloseMeetingsAfterFinalized"
        Me.chkCloseMeetingsAfterFinalized.Text = "Close Meetings After Finalized"
        Me.chkCloseMeetingsAfterFinalized.Size = New System.Drawing.Size(450, 20)
        flow19.Controls.Add(Me.chkCloseMeetingsAfterFinalized)
        Me.txtCloseMeetingAfterFinalizedDays.Name = "txtCloseMeetingAfterFinalizedDays"
        Me.txtCloseMeetingAfterFinalizedDays.Size = New System.Drawing.Size(300, 21)
        lblCaption75.AutoSize = True
        lblCaption75.Text = "Close Meeting After Finalized Days"
        flow19.Controls.Add(lblCaption75)
        flow19.Controls.Add(Me.txtCloseMeetingAfterFinalizedDays)
        Me.chkRevisionPurge.Name = "chkRevisionPurge"
        Me.chkRevisionPurge.Text = "Revision Purge"
        Me.chkRevisionPurge.Size = New System.Drawing.Size(450, 20)
        flow19.Controls.Add(Me.chkRevisionPurge)
        Me.lblRevisionPurge.Name = "lblRevisionPurge"
        Me.lblRevisionPurge.Text = "Revision Purge"
        Me.lblRevisionPurge.Size = New System.Drawing.Size(450, 20)
        flow19.Controls.Add(Me.lblRevisionPurge)
        Me.txtRevisionPurge.Name = "txtRevisionPurge"
        Me.txtRevisionPurge.Size = New System.Drawing.Size(300, 21)
        flow19.Controls.Add(Me.txtRevisionPurge)
        Me.lblAgencyInformation.Name = "lblAgencyInformation"
        Me.lblAgencyInformation.Text = "Agency Information"
        Me.lblAgencyInformation.Size = New System.Drawing.Size(450, 20)
        flow19.Controls.Add(Me.lblAgencyInformation)
        Me.lblAgencyAddress.Name = "lblAgencyAddress"
        Me.lblAgencyAddress.Text = "Agency Address"
        Me.lblAgencyAddress.Size = New System.Drawing.Size(450, 20)
        flow19.Controls.Add(Me.lblAgencyAddress)
        Me.pgeAgency.Controls.Add(flow19)
        Me.pgeAgency.Name = "pgeAgency"
        UltraTab19.Key = "Agency"
        UltraTab19.Text = "Agency"
        UltraTab19.TabPage = Me.pgeAgency
        Me.tabMain.Controls.Add(Me.pgeAgency)
        Me.tabMain.Tabs.Add(UltraTab19)
        '
        'pgeAgencyLogo
        '
        flow20.AutoScroll = True
        flow20.Dock = System.Windows.Forms.DockStyle.Fill
        flow20.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow20.WrapContents = False
        Me.pbAgencyLogo.Name = "pbAgencyLogo"
        Me.pbAgencyLogo.Size = New System.Drawing.Size(200, 120)
        flow20.Controls.Add(Me.pbAgencyLogo)
        Me.lblAgencyLogoColors.Name = "lblAgencyLogoColors"
        Me.lblAgencyLogoColors.Text = "Agency Logo Colors"
        Me.lblAgencyLogoColors.Size = New System.Drawing.Size(450, 20)
        flow20.Controls.Add(Me.lblAgencyLogoColors)
        Me.txtAgencyLogoColors.Name = "txtAgencyLogoColors"
        Me.txtAgencyLogoColors.Size = New System.Drawing.Size(450, 20)
        flow20.Controls.Add(Me.txtAgencyLogoColors)
        Me.lblAgencyLogoFormat.Name = "lblAgencyLogoFormat"
        Me.lblAgencyLogoFormat.Text = "Agency Logo Format"
        Me.lblAgencyLogoFormat.Size = New System.Drawing.Size(450, 20)
        flow20.Controls.Add(Me.lblAgencyLogoFormat)
        Me.txtAgencyLogoFormat.Name = "txtAgencyLogoFormat"
        Me.txtAgencyLogoFormat.Size = New System.Drawing.Size(450, 20)
        flow20.Controls.Add(Me.txtAgencyLogoFormat)
        Me.lblAgencyLogoResolution.Name = "lblAgencyLogoResolution"
        Me.lblAgencyLogoResolution.Text = "Agency Logo Resolution"
        Me.lblAgencyLogoResolution.Size = New System.Drawing.Size(450, 20)
        flow20.Controls.Add(Me.lblAgencyLogoResolution)
        Me.txtAgencyLogoResolution.Name = "txtAgencyLogoResolution"
        Me.txtAgencyLogoResolution.Size = New System.Drawing.Size(450, 20)
        flow20.Controls.Add(Me.txtAgencyLogoResolution)
        Me.lblAgencyLogoHints.Name = "lblAgencyLogoHints"
        Me.lblAgencyLogoHints.Text = "Agency Logo Hints"
        Me.lblAgencyLogoHints.Size = New System.Drawing.Size(450, 20)
        flow20.Controls.Add(Me.lblAgencyLogoHints)
        Me.lblAgencyLogoSize.Name = "lblAgencyLogoSize"
        Me.lblAgencyLogoSize.Text = "Agency Logo Size"
        Me.lblAgencyLogoSize.Size = New System.Drawing.Size(450, 20)
        flow20.Controls.Add(Me.lblAgencyLogoSize)
        Me.txtAgencyLogoSize.Name = "txtAgencyLogoSize"
        Me.txtAgencyLogoSize.Size = New System.Drawing.Size(450, 20)
        flow20.Controls.Add(Me.txtAgencyLogoSize)
        Me.lnkAgencyLogoBrowse.Name = "lnkAgencyLogoBrowse"
        Me.lnkAgencyLogoBrowse.Text = "Browse..."
        Me.lnkAgencyLogoBrowse.Size = New System.Drawing.Size(450, 20)
        flow20.Controls.Add(Me.lnkAgencyLogoBrowse)
        Me.pgeAgencyLogo.Controls.Add(flow20)
        Me.pgeAgencyLogo.Name = "pgeAgencyLogo"
        UltraTab20.Key = "AgencyLogo"
        UltraTab20.Text = "Agency Logo"
        UltraTab20.TabPage = Me.pgeAgencyLogo
        Me.tabMain.Controls.Add(Me.pgeAgencyLogo)
        Me.tabMain.Tabs.Add(UltraTab20)
        '
        'pgeDocumentDefaults
        '
        flow21.AutoScroll = True
        flow21.Dock = System.Windows.Forms.DockStyle.Fill
        flow21.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow21.WrapContents = False
        Me.cboDefaultFontName.Name = "cboDefaultFontName"
        Me.cboDefaultFontName.Size = New System.Drawing.Size(300, 21)
        lblCaption76.AutoSize = True
        lblCaption76.Text = "Default Font Name"
        flow21.Controls.Add(lblCaption76)
        flow21.Controls.Add(Me.cboDefaultFontName)
        Me.lblDefaultFontSize.Name = "lblDefaultFontSize"
        Me.lblDefaultFontSize.Text = "Default Font Size"
        Me.lblDefaultFontSize.Size = New System.Drawing.Size(450, 20)
        flow21.Controls.Add(Me.lblDefaultFontSize)
        Me.cboDefaultFontSize.Name = "cboDefaultFontSize"
        Me.cboDefaultFontSize.Size = New System.Drawing.Size(300, 21)
        flow21.Controls.Add(Me.cboDefaultFontSize)
        Me.txtDefaultMargins.Name = "txtDefaultMargins"
        Me.txtDefaultMargins.Size = New System.Drawing.Size(300, 21)
        lblCaption77.AutoSize = True
        lblCaption77.Text = "Default Margins"
        flow21.Controls.Add(lblCaption77)
        flow21.Controls.Add(Me.txtDefaultMargins)
        Me.cboDefaultLineSpacing.Name = "cboDefaultLineSpacing"
        Me.cboDefaultLineSpacing.Size = New System.Drawing.Size(300, 21)
        lblCaption78.AutoSize = True
        lblCaption78.Text = "Default Line Spacing"
        flow21.Controls.Add(lblCaption78)
        flow21.Controls.Add(Me.cboDefaultLineSpacing)
        Me.cboDefaultParagraphSpacingBefore.Name = "cboDefaultParagraphSpacingBefore"
        Me.cboDefaultParagraphSpacingBefore.Size = New System.Drawing.Size(300, 21)
        lblCaption79.AutoSize = True
        lblCaption79.Text = "Default Paragraph Spacing Before"
        flow21.Controls.Add(lblCaption79)
        flow21.Controls.Add(Me.cboDefaultParagraphSpacingBefore)
        Me.cboDefaultParagraphSpacingAfter.Name = "cboDefaultParagraphSpacingAfter"
        Me.cboDefaultParagraphSpacingAfter.Size = New System.Drawing.Size(300, 21)
        lblCaption80.AutoSize = True
        lblCaption80.Text = "Default Paragraph Spacing After"
        flow21.Controls.Add(lblCaption80)
        flow21.Controls.Add(Me.cboDefaultParagraphSpacingAfter)
        Me.chkUseMarginsForDocuments.Name = "chkUseMarginsForDocuments"
        Me.chkUseMarginsForDocuments.Text = "Use Margins For Documents"
        Me.chkUseMarginsForDocuments.Size = New System.Drawing.Size(450, 20)
        flow21.Controls.Add(Me.chkUseMarginsForDocuments)
        Me.lblResolutionDefaultFileFormat.Name = "lblResolutionDefaultFileFormat"
        Me.lblResolutionDefaultFileFormat.Text = "Resolution Default File Format"
        Me.lblResolutionDefaultFileFormat.Size = New System.Drawing.Size(450, 20)
        flow21.Controls.Add(Me.lblResolutionDefaultFileFormat)
        Me.cboResolutionDefaultFileFormat.Name = "cboResolutionDefaultFileFormat"
        Me.cboResolutionDefaultFileFormat.Size = New System.Drawing.Size(300, 21)
        flow21.Controls.Add(Me.cboResolutionDefaultFileFormat)
        Me.lblDefaultAttachmentIncludeOption.Name = "lblDefaultAttachmentIncludeOption"
        Me.lblDefaultAttachmentIncludeOption.Text = "Default Attachment Include Option"
        Me.lblDefaultAttachmentIncludeOption.Size = New System.Drawing.Size(450, 20)
        flow21.Controls.Add(Me.lblDefaultAttachmentIncludeOption)
        Me.cboDefaultAttachmentIncludeOption.Name = "cboDefaultAttachmentIncludeOption"
        Me.cboDefaultAttachmentIncludeOption.Size = New System.Drawing.Size(300, 21)
        flow21.Controls.Add(Me.cboDefaultAttachmentIncludeOption)
        Me.lblDefaultAttachmentVisibility.Name = "lblDefaultAttachmentVisibility"
        Me.lblDefaultAttachmentVisibility.Text = "Default Attachment Visibility"
        Me.lblDefaultAttachmentVisibility.Size = New System.Drawing.Size(450, 20)
        flow21.Controls.Add(Me.lblDefaultAttachmentVisibility)
        Me.cboDefaultAttachmentVisibility.Name = "cboDefaultAttachmentVisibility"
        Me.cboDefaultAttachmentVisibility.Size = New System.Drawing.Size(300, 21)
        flow21.Controls.Add(Me.cboDefaultAttachmentVisibility)
        Me.chkAttachmentIncludeInternalInFull.Name = "chkAttachmentIncludeInternalInFull"
        Me.chkAttachmentIncludeInternalInFull.Text = "Attachment Include Internal In Full"
        Me.chkAttachmentIncludeInternalInFull.Size = New System.Drawing.Size(450, 20)
        flow21.Controls.Add(Me.chkAttachmentIncludeInternalInFull)
        Me.lblFontPreview.Name = "lblFontPreview"
        Me.lblFontPreview.Text = "Font Preview"
        Me.lblFontPreview.Size = New System.Drawing.Size(450, 20)
        flow21.Controls.Add(Me.lblFontPreview)
        Me.pgeDocumentDefaults.Controls.Add(flow21)
        Me.pgeDocumentDefaults.Name = "pgeDocumentDefaults"
        UltraTab21.Key = "DocumentDefaults"
        UltraTab21.Text = "Document Defaults"
        UltraTab21.TabPage = Me.pgeDocumentDefaults
        Me.tabMain.Controls.Add(Me.pgeDocumentDefaults)
        Me.tabMain.Tabs.Add(UltraTab21)
        '
        'pgeMinutesOther
        '
        flow22.AutoScroll = True
        flow22.Dock = System.Windows.Forms.DockStyle.Fill
        flow22.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow22.WrapContents = False
        Me.lblMinutesArchiveIndexTemplate.Name = "lblMinutesArchiveIndexTemplate"
        Me.lblMinutesArchiveIndexTemplate.Text = "Minutes Archive Index Template"
        Me.lblMinutesArchiveIndexTemplate.Size = New System.Drawing.Size(450, 20)
        flow22.Controls.Add(Me.lblMinutesArchiveIndexTemplate)
        Me.cboMinutesArchiveIndexTemplate.Name = "cboMinutesArchiveIndexTemplate"
        Me.cboMinutesArchiveIndexTemplate.Size = New System.Drawing.Size(300, 21)
        flow22.Controls.Add(Me.cboMinutesArchiveIndexTemplate)
        Me.lblMinutesRollCallFormat.Name = "lblMinutesRollCallFormat"
        Me.lblMinutesRollCallFormat.Text = "Minutes Roll Call Format"
        Me.lblMinutesRollCallFormat.Size = New System.Drawing.Size(450, 20)
        flow22.Controls.Add(Me.lblMinutesRollCallFormat)
        Me.cboMinutesRollCallFormat.Name = "cboMinutesRollCallFormat"
        Me.cboMinutesRollCallFormat.Size = New System.Drawing.Size(300, 21)
        flow22.Controls.Add(Me.cboMinutesRollCallFormat)
        Me.chkMinutesErrorOnMissingPublicHearing.Name = "chkMinutesErrorOnMissingPublicHearing"
        Me.chkMinutesErrorOnMissingPublicHearing.Text = "Minutes Error On Missing Public Hearing"
        Me.chkMinutesErrorOnMissingPublicHearing.Size = New System.Drawing.Size(450, 20)
        flow22.Controls.Add(Me.chkMinutesErrorOnMissingPublicHearing)
        Me.chkMinutesErrorOnMissingLeaglNotice.Name = "chkMinutesErrorOnMissingLeaglNotice"
        Me.chkMinutesErrorOnMissingLeaglNotice.Text = "Minutes Error On Missing Leagl Notice"
        Me.chkMinutesErrorOnMissingLeaglNotice.Size = New System.Drawing.Size(450, 20)
        flow22.Controls.Add(Me.chkMinutesErrorOnMissingLeaglNotice)
        Me.cboMinutesErrorOnMissingResolutionNumber.Name = "cboMinutesErrorOnMissingResolutionNumber"
        Me.cboMinutesErrorOnMissingResolutionNumber.Size = New System.Drawing.Size(300, 21)
        lblCaption81.AutoSize = True
        lblCaption81.Text = "Minutes Error On Missing Resolution Number"
        flow22.Controls.Add(lblCaption81)
        flow22.Controls.Add(Me.cboMinutesErrorOnMissingResolutionNumber)
        Me.lblMinutesAcceptanceInclude.Name = "lblMinutesAcceptanceInclude"
        Me.lblMinutesAcceptanceInclude.Text = "Minutes Acceptance Include"
        Me.lblMinutesAcceptanceInclude.Size = New System.Drawing.Size(450, 20)
        flow22.Controls.Add(Me.lblMinutesAcceptanceInclude)
        Me.cboMinutesAcceptanceInclude.Name = "cboMinutesAcceptanceInclude"
        Me.cboMinutesAcceptanceInclude.Size = New System.Drawing.Size(300, 21)
        flow22.Controls.Add(Me.cboMinutesAcceptanceInclude)
        Me.chkMinutesLockFinalized.Name = "chkMinutesLockFinalized"
        Me.chkMinutesLockFinalized.Text = "Minutes Lock Finalized"
        Me.chkMinutesLockFinalized.Size = New System.Drawing.Size(450, 20)
        flow22.Controls.Add(Me.chkMinutesLockFinalized)
        Me.lblMinutesUnanimousVote.Name = "lblMinutesUnanimousVote"
        Me.lblMinutesUnanimousVote.Text = "Minutes Unanimous Vote"
        Me.lblMinutesUnanimousVote.Size = New System.Drawing.Size(450, 20)
        flow22.Controls.Add(Me.lblMinutesUnanimousVote)
        Me.cboMinutesUnanimousVote.Name = "cboMinutesUnanimousVote"
        Me.cboMinutesUnanimousVote.Size = New System.Drawing.Size(300, 21)
        flow22.Controls.Add(Me.cboMinutesUnanimousVote)
        Me.chkMinutesAllowDuplicateItems.Name = "chkMinutesAllowDuplicateItems"
        Me.chkMinutesAllowDuplicateItems.Text = "Minutes Allow Duplicate Items"
        Me.chkMinutesAllowDuplicateItems.Size = New System.Drawing.Size(450, 20)
        flow22.Controls.Add(Me.chkMinutesAllowDuplicateItems)
        Me.lblMinutesStatusForBoardMemberViewing.Name = "lblMinutesStatusForBoardMemberViewing"
        Me.lblMinutesStatusForBoardMemberViewing.Text = "Minutes Status For Board Member Viewing"
        Me.lblMinutesStatusForBoardMemberViewing.Size = New System.Drawing.Size(450, 20)
        flow22.Controls.Add(Me.lblMinutesStatusForBoardMemberViewing)
        Me.cboMinutesStatusForBoardMemberViewing.Name = "cboMinutesStatusForBoardMemberViewing"
        Me.cboMinutesStatusForBoardMemberViewing.Size = New System.Drawing.Size(300, 21)
        flow22.Controls.Add(Me.cboMinutesStatusForBoardMemberViewing)
        Me.cboMinutesStatusForInternalUserViewing.Name = "cboMinutesStatusForInternalUserViewing"
        Me.cboMinutesStatusForInternalUserViewing.Size = New System.Drawing.Size(300, 21)
        lblCaption82.AutoSize = True
        lblCaption82.Text = "Minutes Status For Internal User Viewing"
        flow22.Controls.Add(lblCaption82)
        flow22.Controls.Add(Me.cboMinutesStatusForInternalUserViewing)
        Me.chkFootSwitchLeftFooted.Name = "chkFootSwitchLeftFooted"
        Me.chkFootSwitchLeftFooted.Text = "Foot Switch Left Footed"
        Me.chkFootSwitchLeftFooted.Size = New System.Drawing.Size(450, 20)
        flow22.Controls.Add(Me.chkFootSwitchLeftFooted)
        Me.txtMinutesExtraBackupFolder.Name = "txtMinutesExtraBackupFolder"
        Me.txtMinutesExtraBackupFolder.Size = New System.Drawing.Size(300, 21)
        lblCaption83.AutoSize = True
        lblCaption83.Text = "Minutes Extra Backup Folder"
        flow22.Controls.Add(lblCaption83)
        flow22.Controls.Add(Me.txtMinutesExtraBackupFolder)
        Me.chkMinutesSetInitiatorAndSeconderFromSponsors.Name = "chkMinutesSetInitiatorAndSeconderFromSponsors"
        Me.chkMinutesSetInitiatorAndSeconderFromSponsors.Text = "Minutes Set Initiator And Seconder From Sponsors"
        Me.chkMinutesSetInitiatorAndSeconderFromSponsors.Size = New System.Drawing.Size(450, 20)
        flow22.Controls.Add(Me.chkMinutesSetInitiatorAndSeconderFromSponsors)
        Me.chkMinutesConfidentialUntilPublished.Name = "chkMinutesConfidentialUntilPublished"
        Me.chkMinutesConfidentialUntilPublished.Text = "Minutes Confidential Until Published"
        Me.chkMinutesConfidentialUntilPublished.Size = New System.Drawing.Size(450, 20)
        flow22.Controls.Add(Me.chkMinutesConfidentialUntilPublished)
        Me.chkAutoFillCommentsFromAgenda.Name = "chkAutoFillCommentsFromAgenda"
        Me.chkAutoFillCommentsFromAgenda.Text = "Auto Fill Comments From Agenda"
        Me.chkAutoFillCommentsFromAgenda.Size = New System.Drawing.Size(450, 20)
        flow22.Controls.Add(Me.chkAutoFillCommentsFromAgenda)
        Me.pgeMinutesOther.Controls.Add(flow22)
        Me.pgeMinutesOther.Name = "pgeMinutesOther"
        UltraTab22.Key = "MinutesOther"
        UltraTab22.Text = "Minutes Other"
        UltraTab22.TabPage = Me.pgeMinutesOther
        Me.tabMain.Controls.Add(Me.pgeMinutesOther)
        Me.tabMain.Tabs.Add(UltraTab22)
        '
        'pgeLettersEmail
        '
        flow23.AutoScroll = True
        flow23.Dock = System.Windows.Forms.DockStyle.Fill
        flow23.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow23.WrapContents = False
        Me.txtLetterEmailBody.Name = "txtLetterEmailBody"
        Me.txtLetterEmailBody.Size = New System.Drawing.Size(300, 21)
        lblCaption84.AutoSize = True
        lblCaption84.Text = "Letter Email Body"
        flow23.Controls.Add(lblCaption84)
        flow23.Controls.Add(Me.txtLetterEmailBody)
        Me.chkLetterReadReceipt.Name = "chkLetterReadReceipt"
        Me.chkLetterReadReceipt.Text = "Letter Read Receipt"
        Me.chkLetterReadReceipt.Size = New System.Drawing.Size(450, 20)
        flow23.Controls.Add(Me.chkLetterReadReceipt)
        Me.lblLetterEmailFrom.Name = "lblLetterEmailFrom"
        Me.lblLetterEmailFrom.Text = "Letter Email From"
        Me.lblLetterEmailFrom.Size = New System.Drawing.Size(450, 20)
        flow23.Controls.Add(Me.lblLetterEmailFrom)
        Me.pgeLettersEmail.Controls.Add(flow23)
        Me.pgeLettersEmail.Name = "pgeLettersEmail"
        UltraTab23.Key = "LettersEmail"
        UltraTab23.Text = "Letters Email"
        UltraTab23.TabPage = Me.pgeLettersEmail
        Me.tabMain.Controls.Add(Me.pgeLettersEmail)
        Me.tabMain.Tabs.Add(UltraTab23)
        '
        'pgeTallerioVideo
        '
        flow24.AutoScroll = True
        flow24.Dock = System.Windows.Forms.DockStyle.Fill
        flow24.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow24.WrapContents = False
        Me.lblGPSpacer1.Name = "lblGPSpacer1"
        Me.lblGPSpacer1.Text = "GP Spacer1"
        Me.lblGPSpacer1.Size = New System.Drawing.Size(450, 20)
        flow24.Controls.Add(Me.lblGPSpacer1)
        Me.lblTallerioVideoSettings.Name = "lblTallerioVideoSettings"
        Me.lblTallerioVideoSettings.Text = "Tallerio Video Settings"
        Me.lblTallerioVideoSettings.Size = New System.Drawing.Size(450, 20)
        flow24.Controls.Add(Me.lblTallerioVideoSettings)
        Me.lblGPMeetingListView.Name = "lblGPMeetingListView"
        Me.lblGPMeetingListView.Text = "GP Meeting List View"
        Me.lblGPMeetingListView.Size = New System.Drawing.Size(450, 20)
        flow24.Controls.Add(Me.lblGPMeetingListView)
        Me.cboGPMeetingListView.Name = "cboGPMeetingListView"
        Me.cboGPMeetingListView.Size = New System.Drawing.Size(300, 21)
        flow24.Controls.Add(Me.cboGPMeetingListView)
        Me.cboGPHomePageView.Name = "cboGPHomePageView"
        Me.cboGPHomePageView.Size = New System.Drawing.Size(300, 21)
        lblCaption85.AutoSize = True
        lblCaption85.Text = "GP Home Page View"
        flow24.Controls.Add(lblCaption85)
        flow24.Controls.Add(Me.cboGPHomePageView)
        Me.lblGPHomepageView.Name = "lblGPHomepageView"
        Me.lblGPHomepageView.Text = "GP Homepage View"
        Me.lblGPHomepageView.Size = New System.Drawing.Size(450, 20)
        flow24.Controls.Add(Me.lblGPHomepageView)
        Me.lblTallerioHost.Name = "lblTallerioHost"
        Me.lblTallerioHost.Text = "Tallerio Host"
        Me.lblTallerioHost.Size = New System.Drawing.Size(450, 20)
        flow24.Controls.Add(Me.lblTallerioHost)
        Me.lblGPSitelabel.Name = "lblGPSitelabel"
        Me.lblGPSitelabel.Text = "GP Sitelabel"
        Me.lblGPSitelabel.Size = New System.Drawing.Size(450, 20)
        flow24.Controls.Add(Me.lblGPSitelabel)
        Me.btnGPSyncLogs.Name = "btnGPSyncLogs"
        Me.btnGPSyncLogs.Text = "Sync Logs"
        Me.btnGPSyncLogs.Size = New System.Drawing.Size(120, 24)
        flow24.Controls.Add(Me.btnGPSyncLogs)
        Me.pgeTallerioVideo.Controls.Add(flow24)
        Me.pgeTallerioVideo.Name = "pgeTallerioVideo"
        UltraTab24.Key = "TallerioVideo"
        UltraTab24.Text = "Tallerio Video"
        UltraTab24.TabPage = Me.pgeTallerioVideo
        Me.tabMain.Controls.Add(Me.pgeTallerioVideo)
        Me.tabMain.Tabs.Add(UltraTab24)
        '
        'the lists of the choices
        '
        ValueListItem1.DataValue = 0
        ValueListItem1.DisplayText = "None"
        ValueListItem2.DataValue = 1
        ValueListItem2.DisplayText = "List"
        ValueListItem3.DataValue = 2
        ValueListItem3.DisplayText = "Table Checkbox"
        ValueListItem4.DataValue = 3
        ValueListItem4.DisplayText = "Table"
        ValueListItem5.DataValue = 4
        ValueListItem5.DisplayText = "Table No Org"
        ValueListItem6.DataValue = 5
        ValueListItem6.DisplayText = "Formal"
        ValueListItem7.DataValue = 6
        ValueListItem7.DisplayText = "Table Simple"
        Me.cboMinutesRollCallFormat.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem4, ValueListItem5, ValueListItem6, ValueListItem7})
        ValueListItem8.DataValue = 0
        ValueListItem8.DisplayText = "None"
        ValueListItem9.DataValue = 1
        ValueListItem9.DisplayText = "List"
        ValueListItem10.DataValue = 2
        ValueListItem10.DisplayText = "Table Checkbox"
        ValueListItem11.DataValue = 3
        ValueListItem11.DisplayText = "Table"
        ValueListItem12.DataValue = 4
        ValueListItem12.DisplayText = "Table No Org"
        ValueListItem13.DataValue = 5
        ValueListItem13.DisplayText = "Formal"
        ValueListItem14.DataValue = 6
        ValueListItem14.DisplayText = "Table Simple"
        Me.cboAgendaRollCallFormat.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem8, ValueListItem9, ValueListItem10, ValueListItem11, ValueListItem12, ValueListItem13, ValueListItem14})
        ValueListItem15.DataValue = 0
        ValueListItem15.DisplayText = "Exclude"
        ValueListItem16.DataValue = 10
        ValueListItem16.DisplayText = "Minutes"
        ValueListItem17.DataValue = 20
        ValueListItem17.DisplayText = "Draft"
        ValueListItem18.DataValue = 30
        ValueListItem18.DisplayText = "Supporting"
        Me.cboMinutesAcceptanceInclude.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem15, ValueListItem16, ValueListItem17, ValueListItem18})
        ValueListItem19.DataValue = 0
        ValueListItem19.DisplayText = "No"
        ValueListItem20.DataValue = 10
        ValueListItem20.DisplayText = "All Present"
        ValueListItem21.DataValue = 20
        ValueListItem21.DisplayText = "All Members"
        ValueListItem22.DataValue = 30
        ValueListItem22.DisplayText = "None Opposed"
        ValueListItem23.DataValue = 40
        ValueListItem23.DisplayText = "Aye Nays Only"
        ValueListItem24.DataValue = 50
        ValueListItem24.DisplayText = "Unanimous"
        Me.cboMinutesUnanimousVote.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem19, ValueListItem20, ValueListItem21, ValueListItem22, ValueListItem23, ValueListItem24})
        ValueListItem25.DataValue = 10
        ValueListItem25.DisplayText = "Draft"
        ValueListItem26.DataValue = 20
        ValueListItem26.DisplayText = "Author Submitted Rev1"
        ValueListItem27.DataValue = 30
        ValueListItem27.DisplayText = "Author Approved"
        ValueListItem28.DataValue = 40
        ValueListItem28.DisplayText = "Physically Submitted At Clerks Office"
        ValueListItem29.DataValue = 100
        ValueListItem29.DisplayText = "Finalized"
        Me.cboMinutesStatusForBoardMemberViewing.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem25, ValueListItem26, ValueListItem27, ValueListItem28, ValueListItem29})
        ValueListItem30.DataValue = 10
        ValueListItem30.DisplayText = "Draft"
        ValueListItem31.DataValue = 20
        ValueListItem31.DisplayText = "Author Submitted Rev1"
        ValueListItem32.DataValue = 30
        ValueListItem32.DisplayText = "Author Approved"
        ValueListItem33.DataValue = 40
        ValueListItem33.DisplayText = "Physically Submitted At Clerks Office"
        ValueListItem34.DataValue = 100
        ValueListItem34.DisplayText = "Finalized"
        Me.cboMinutesStatusForInternalUserViewing.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem30, ValueListItem31, ValueListItem32, ValueListItem33, ValueListItem34})
        ValueListItem35.DataValue = 10
        ValueListItem35.DisplayText = "Draft"
        ValueListItem36.DataValue = 20
        ValueListItem36.DisplayText = "Generated"
        ValueListItem37.DataValue = 30
        ValueListItem37.DisplayText = "Published"
        ValueListItem38.DataValue = 40
        ValueListItem38.DisplayText = "Finalized"
        Me.cboAgendaStatusForBoardMemberViewing.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem35, ValueListItem36, ValueListItem37, ValueListItem38})
        ValueListItem39.DataValue = 10
        ValueListItem39.DisplayText = "Draft"
        ValueListItem40.DataValue = 20
        ValueListItem40.DisplayText = "Generated"
        ValueListItem41.DataValue = 30
        ValueListItem41.DisplayText = "Published"
        ValueListItem42.DataValue = 40
        ValueListItem42.DisplayText = "Finalized"
        Me.cboAgendaStatusForInternalUserViewing.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem39, ValueListItem40, ValueListItem41, ValueListItem42})
        ValueListItem43.DataValue = 0
        ValueListItem43.DisplayText = "Never"
        ValueListItem44.DataValue = 10
        ValueListItem44.DisplayText = "Finalized"
        ValueListItem45.DataValue = 20
        ValueListItem45.DisplayText = "Any"
        Me.cboAgendaAutoFillMinutesAcceptance.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem43, ValueListItem44, ValueListItem45})
        ValueListItem46.DataValue = 0
        ValueListItem46.DisplayText = "Disabled"
        ValueListItem47.DataValue = 1
        ValueListItem47.DisplayText = "Enabled"
        Me.cbWebPortalBoardsDetail.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem46, ValueListItem47})
        ValueListItem48.DataValue = 0
        ValueListItem48.DisplayText = "Hidden"
        ValueListItem49.DataValue = 10
        ValueListItem49.DisplayText = "Internal"
        ValueListItem50.DataValue = 20
        ValueListItem50.DisplayText = "Public"
        Me.cbWebPortalBoardsBio.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem48, ValueListItem49, ValueListItem50})
        ValueListItem51.DataValue = 0
        ValueListItem51.DisplayText = "Hidden"
        ValueListItem52.DataValue = 10
        ValueListItem52.DisplayText = "Internal"
        ValueListItem53.DataValue = 20
        ValueListItem53.DisplayText = "Public"
        Me.cbWebPortalBoardsVotes.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem51, ValueListItem52, ValueListItem53})
        ValueListItem54.DataValue = 0
        ValueListItem54.DisplayText = "Hidden"
        ValueListItem55.DataValue = 10
        ValueListItem55.DisplayText = "Internal"
        ValueListItem56.DataValue = 20
        ValueListItem56.DisplayText = "Public"
        Me.cbWebPortalBoardsAttendance.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem54, ValueListItem55, ValueListItem56})
        ValueListItem57.DataValue = 0
        ValueListItem57.DisplayText = "Off"
        ValueListItem58.DataValue = 10
        ValueListItem58.DisplayText = "Internal"
        ValueListItem59.DataValue = 20
        ValueListItem59.DisplayText = "Public"
        Me.cboWebPortalDiscussionVisibility.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem57, ValueListItem58, ValueListItem59})
        ValueListItem60.DataValue = 0
        ValueListItem60.DisplayText = "None"
        ValueListItem61.DataValue = 10
        ValueListItem61.DisplayText = "Clerks"
        Me.cboWebPortalDiscussionNotification.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem60, ValueListItem61})
        ValueListItem62.DataValue = 0
        ValueListItem62.DisplayText = "None"
        ValueListItem63.DataValue = 10
        ValueListItem63.DisplayText = "Any"
        Me.cboWebPortalShowMinutesItemCommentsOnLegiFile.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem62, ValueListItem63})
        ValueListItem64.DataValue = 0
        ValueListItem64.DisplayText = "None"
        ValueListItem65.DataValue = 10
        ValueListItem65.DisplayText = "Low"
        ValueListItem66.DataValue = 20
        ValueListItem66.DisplayText = "Medium"
        ValueListItem67.DataValue = 30
        ValueListItem67.DisplayText = "High"
        Me.cboSecurityPasswordStrength.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem64, ValueListItem65, ValueListItem66, ValueListItem67})
        ValueListItem68.DataValue = 10
        ValueListItem68.DisplayText = "Submitter"
        ValueListItem69.DataValue = 20
        ValueListItem69.DisplayText = "First Stage"
        ValueListItem70.DataValue = 30
        ValueListItem70.DisplayText = "Prior Stage"
        ValueListItem71.DataValue = 40
        ValueListItem71.DisplayText = "All"
        Me.cboWorkflowDefaultRejectTo.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem68, ValueListItem69, ValueListItem70, ValueListItem71})
        ValueListItem72.DataValue = 0
        ValueListItem72.DisplayText = "Off"
        ValueListItem73.DataValue = 10
        ValueListItem73.DisplayText = "External Client"
        ValueListItem74.DataValue = 50
        ValueListItem74.DisplayText = "Auto Send"
        ValueListItem75.DataValue = 1
        ValueListItem75.DisplayText = "Automatic"
        ValueListItem76.DataValue = 2
        ValueListItem76.DisplayText = "MTC"
        ValueListItem77.DataValue = 3
        ValueListItem77.DisplayText = "Manual"
        ValueListItem78.DataValue = 4
        ValueListItem78.DisplayText = "No Email"
        Me.cboWorkflowEmailMethod.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem72, ValueListItem73, ValueListItem74, ValueListItem75, ValueListItem76, ValueListItem77, ValueListItem78})
        ValueListItem79.DataValue = 10
        ValueListItem79.DisplayText = "By Default Section"
        ValueListItem80.DataValue = 20
        ValueListItem80.DisplayText = "By Item"
        Me.cboSpeakerSignupAutofillDefault.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem79, ValueListItem80})
        ValueListItem81.DataValue = "Hidden"
        ValueListItem81.DisplayText = "Hidden"
        ValueListItem82.DataValue = "Internal"
        ValueListItem82.DisplayText = "Internal"
        ValueListItem83.DataValue = "InternalOnly"
        ValueListItem83.DisplayText = "InternalOnly"
        ValueListItem84.DataValue = "Public"
        ValueListItem84.DisplayText = "Public"
        Me.cboWebPortalVoteHistory.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem81, ValueListItem82, ValueListItem83, ValueListItem84})
        ValueListItem85.DataValue = "Hidden"
        ValueListItem85.DisplayText = "Hidden"
        ValueListItem86.DataValue = "Internal"
        ValueListItem86.DisplayText = "Internal"
        ValueListItem87.DataValue = "InternalOnly"
        ValueListItem87.DisplayText = "InternalOnly"
        ValueListItem88.DataValue = "Public"
        ValueListItem88.DisplayText = "Public"
        Me.cboWebPortalLegiFileBodyVisibility.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem85, ValueListItem86, ValueListItem87, ValueListItem88})
        ValueListItem89.DataValue = "Hidden"
        ValueListItem89.DisplayText = "Hidden"
        ValueListItem90.DataValue = "Internal"
        ValueListItem90.DisplayText = "Internal"
        ValueListItem91.DataValue = "InternalOnly"
        ValueListItem91.DisplayText = "InternalOnly"
        ValueListItem92.DataValue = "Public"
        ValueListItem92.DisplayText = "Public"
        Me.cboWebPortalLegiFileCommentsVisibility.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem89, ValueListItem90, ValueListItem91, ValueListItem92})
        ValueListItem93.DataValue = "Hidden"
        ValueListItem93.DisplayText = "Hidden"
        ValueListItem94.DataValue = "Internal"
        ValueListItem94.DisplayText = "Internal"
        ValueListItem95.DataValue = "InternalOnly"
        ValueListItem95.DisplayText = "InternalOnly"
        ValueListItem96.DataValue = "Public"
        ValueListItem96.DisplayText = "Public"
        Me.cboWebPortalLegiFileDiscussionVisibility.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem93, ValueListItem94, ValueListItem95, ValueListItem96})
        ValueListItem97.DataValue = "None"
        ValueListItem97.DisplayText = "None"
        ValueListItem98.DataValue = "MeetingOrganizer"
        ValueListItem98.DisplayText = "MeetingOrganizer"
        Me.cboWebPortalMeetingGroupPortrait.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem97, ValueListItem98})
        ValueListItem99.DataValue = 10
        ValueListItem99.DisplayText = "Standard"
        ValueListItem100.DataValue = 20
        ValueListItem100.DisplayText = "High Definition"
        ValueListItem101.DataValue = 30
        ValueListItem101.DisplayText = "Audio Only"
        ValueListItem102.DataValue = 40
        ValueListItem102.DisplayText = "RTMP Live Stream"
        Me.cboEncoderPreset.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem99, ValueListItem100, ValueListItem101, ValueListItem102})
        ValueListItem103.DataValue = "True"
        ValueListItem103.DisplayText = "Error"
        ValueListItem104.DataValue = "False"
        ValueListItem104.DisplayText = "No Error"
        Me.cboMinutesErrorOnMissingResolutionNumber.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem103, ValueListItem104})
        ValueListItem105.DataValue = -1.0!
        ValueListItem105.DisplayText = "Auto"
        ValueListItem106.DataValue = 1.0!
        ValueListItem106.DisplayText = "1"
        ValueListItem107.DataValue = 1.15!
        ValueListItem107.DisplayText = "1.15"
        ValueListItem108.DataValue = 1.5!
        ValueListItem108.DisplayText = "1.5"
        ValueListItem109.DataValue = 2.0!
        ValueListItem109.DisplayText = "2"
        Me.cboDefaultLineSpacing.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem105, ValueListItem106, ValueListItem107, ValueListItem108, ValueListItem109})
        ValueListItem110.DataValue = -1
        ValueListItem110.DisplayText = "Auto"
        ValueListItem111.DataValue = 0
        ValueListItem111.DisplayText = "0 pt"
        ValueListItem112.DataValue = 6
        ValueListItem112.DisplayText = "6 pt"
        ValueListItem113.DataValue = 12
        ValueListItem113.DisplayText = "12 pt"
        Me.cboDefaultParagraphSpacingBefore.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem110, ValueListItem111, ValueListItem112, ValueListItem113})
        ValueListItem114.DataValue = -1
        ValueListItem114.DisplayText = "Auto"
        ValueListItem115.DataValue = 0
        ValueListItem115.DisplayText = "0 pt"
        ValueListItem116.DataValue = 6
        ValueListItem116.DisplayText = "6 pt"
        ValueListItem117.DataValue = 12
        ValueListItem117.DisplayText = "12 pt"
        Me.cboDefaultParagraphSpacingAfter.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem114, ValueListItem115, ValueListItem116, ValueListItem117})
        ValueListItem118.DataValue = "rtf"
        ValueListItem118.DisplayText = "rtf"
        ValueListItem119.DataValue = "docx"
        ValueListItem119.DisplayText = "docx"
        ValueListItem120.DataValue = "doc"
        ValueListItem120.DisplayText = "doc"
        Me.cboResolutionDefaultFileFormat.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem118, ValueListItem119, ValueListItem120})
        ValueListItem121.DataValue = 1
        ValueListItem121.DisplayText = "January"
        ValueListItem122.DataValue = 2
        ValueListItem122.DisplayText = "February"
        ValueListItem123.DataValue = 3
        ValueListItem123.DisplayText = "March"
        ValueListItem124.DataValue = 4
        ValueListItem124.DisplayText = "April"
        ValueListItem125.DataValue = 5
        ValueListItem125.DisplayText = "May"
        ValueListItem126.DataValue = 6
        ValueListItem126.DisplayText = "June"
        ValueListItem127.DataValue = 7
        ValueListItem127.DisplayText = "July"
        ValueListItem128.DataValue = 8
        ValueListItem128.DisplayText = "August"
        ValueListItem129.DataValue = 9
        ValueListItem129.DisplayText = "September"
        ValueListItem130.DataValue = 10
        ValueListItem130.DisplayText = "October"
        ValueListItem131.DataValue = 11
        ValueListItem131.DisplayText = "November"
        ValueListItem132.DataValue = 12
        ValueListItem132.DisplayText = "December"
        Me.cboOperatingYearMonth.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem121, ValueListItem122, ValueListItem123, ValueListItem124, ValueListItem125, ValueListItem126, ValueListItem127, ValueListItem128, ValueListItem129, ValueListItem130, ValueListItem131, ValueListItem132})
        ValueListItem133.DataValue = "Top Left"
        ValueListItem133.DisplayText = "Top Left"
        ValueListItem134.DataValue = "Top Center"
        ValueListItem134.DisplayText = "Top Center"
        ValueListItem135.DataValue = "Top Right"
        ValueListItem135.DisplayText = "Top Right"
        ValueListItem136.DataValue = "Center Left"
        ValueListItem136.DisplayText = "Center Left"
        ValueListItem137.DataValue = "Center"
        ValueListItem137.DisplayText = "Center"
        ValueListItem138.DataValue = "Center Right"
        ValueListItem138.DisplayText = "Center Right"
        ValueListItem139.DataValue = "Bottom Left"
        ValueListItem139.DisplayText = "Bottom Left"
        ValueListItem140.DataValue = "Bottom Center"
        ValueListItem140.DisplayText = "Bottom Center"
        ValueListItem141.DataValue = "Bottom Right"
        ValueListItem141.DisplayText = "Bottom Right"
        Me.cboWatermarkAlignment.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem133, ValueListItem134, ValueListItem135, ValueListItem136, ValueListItem137, ValueListItem138, ValueListItem139, ValueListItem140, ValueListItem141})
        ValueListItem142.DataValue = 0
        ValueListItem142.DisplayText = "0"
        ValueListItem143.DataValue = 1
        ValueListItem143.DisplayText = "1"
        ValueListItem144.DataValue = 2
        ValueListItem144.DisplayText = "2"
        ValueListItem145.DataValue = 3
        ValueListItem145.DisplayText = "3"
        ValueListItem146.DataValue = 4
        ValueListItem146.DisplayText = "4"
        ValueListItem147.DataValue = 5
        ValueListItem147.DisplayText = "5"
        ValueListItem148.DataValue = 6
        ValueListItem148.DisplayText = "6"
        ValueListItem149.DataValue = 7
        ValueListItem149.DisplayText = "7"
        ValueListItem150.DataValue = 8
        ValueListItem150.DisplayText = "8"
        ValueListItem151.DataValue = 9
        ValueListItem151.DisplayText = "9"
        Me.cboPDFCompressionLevel.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem142, ValueListItem143, ValueListItem144, ValueListItem145, ValueListItem146, ValueListItem147, ValueListItem148, ValueListItem149, ValueListItem150, ValueListItem151})
        ValueListItem152.DataValue = "Aqua"
        ValueListItem152.DisplayText = "Aqua"
        ValueListItem153.DataValue = "Blue"
        ValueListItem153.DisplayText = "Blue"
        ValueListItem154.DataValue = "Blueberry"
        ValueListItem154.DisplayText = "Blueberry"
        ValueListItem155.DataValue = "BrightBlue"
        ValueListItem155.DisplayText = "Bright Blue"
        ValueListItem156.DataValue = "Brown"
        ValueListItem156.DisplayText = "Brown"
        ValueListItem157.DataValue = "Burgundy"
        ValueListItem157.DisplayText = "Burgundy"
        ValueListItem158.DataValue = "Gray"
        ValueListItem158.DisplayText = "Gray"
        ValueListItem159.DataValue = "Green"
        ValueListItem159.DisplayText = "Green"
        ValueListItem160.DataValue = "Mahogany"
        ValueListItem160.DisplayText = "Mahogany"
        ValueListItem161.DataValue = "Olive"
        ValueListItem161.DisplayText = "Olive"
        ValueListItem162.DataValue = "Orange"
        ValueListItem162.DisplayText = "Orange"
        ValueListItem163.DataValue = "Plum"
        ValueListItem163.DisplayText = "Plum"
        ValueListItem164.DataValue = "PurpleSage"
        ValueListItem164.DisplayText = "Purple Sage"
        ValueListItem165.DataValue = "Red"
        ValueListItem165.DisplayText = "Red"
        ValueListItem166.DataValue = "Slate"
        ValueListItem166.DisplayText = "Slate"
        ValueListItem167.DataValue = "Turquoise"
        ValueListItem167.DisplayText = "Turquoise"
        Me.cboWebPortalTheme.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem152, ValueListItem153, ValueListItem154, ValueListItem155, ValueListItem156, ValueListItem157, ValueListItem158, ValueListItem159, ValueListItem160, ValueListItem161, ValueListItem162, ValueListItem163, ValueListItem164, ValueListItem165, ValueListItem166, ValueListItem167})
        Me.cboMinutesArchiveIndexTemplate.LimitToList = False
        Me.cboAccelaIntegrationDefaultFileType.LimitToList = False
        Me.cboAccelaIntegrationDefaultTemplate.LimitToList = False
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tabMain.TabIndex = 1
        '
        'treeMain: a node for each page, its DataKey the key of the page's tab (the Tallerio Video page is
        'the Civic Streaming node's where the Tallerio platform integration is on)
        '
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("AgendaSettings", "Agenda Settings") With {.DataKey = "AgendaSettings"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("WebPortal", "Web Portal") With {.DataKey = "WebPortal"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("Resolutions", "Resolutions") With {.DataKey = "Resolutions"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("Workflow", "Workflow") With {.DataKey = "Workflow"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("Security", "Security") With {.DataKey = "Security"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("Civic Streaming", "Civic Streaming") With {.DataKey = "Civic Streaming"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("Application", "Application") With {.DataKey = "Application"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("LoginMessage", "Login Message") With {.DataKey = "LoginMessage"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("WebPortalMessages", "Web Portal Messages") With {.DataKey = "WebPortalMessages"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("WebPortalVisibility", "Web Portal Visibility") With {.DataKey = "WebPortalVisibility"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("CustomFields", "Custom Fields") With {.DataKey = "CustomFields"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("Watermark", "Watermark") With {.DataKey = "Watermark"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("BatchTick", "Batch Tick") With {.DataKey = "BatchTick"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("Integration", "Integration") With {.DataKey = "Integration"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("AccelaAutomation", "Accela Automation") With {.DataKey = "AccelaAutomation"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("SpeakerSignup", "Speaker Signup") With {.DataKey = "SpeakerSignup"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("WebPortalBoardsPlus", "Web Portal Boards Plus") With {.DataKey = "WebPortalBoardsPlus"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("Admin", "Admin") With {.DataKey = "Admin"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("Agency", "Agency") With {.DataKey = "Agency"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("AgencyLogo", "Agency Logo") With {.DataKey = "AgencyLogo"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("DocumentDefaults", "Document Defaults") With {.DataKey = "DocumentDefaults"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("MinutesOther", "Minutes Other") With {.DataKey = "MinutesOther"})
        Me.treeMain.Nodes.Add(New Infragistics.Win.UltraWinTree.UltraTreeNode("LettersEmail", "Letters Email") With {.DataKey = "LettersEmail"})
        Me.treeMain.Dock = System.Windows.Forms.DockStyle.Left
        Me.treeMain.HideSelection = False
        Me.treeMain.Name = "treeMain"
        Me.treeMain.Size = New System.Drawing.Size(180, 532)
        Me.treeMain.TabIndex = 0
        '
        'cbEnvironment
        '
        Me.cbEnvironment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEnvironment.Items.AddRange(New Object() {"PROD", "TEST"})
        Me.cbEnvironment.SelectedIndex = 0
        '
        'ofdBrowse
        '
        Me.ofdBrowse.Filter = "Images|*.bmp;*.gif;*.jpg;*.jpeg;*.png|All Files|*.*"
        '
        'Panel1
        '
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Text = "OK"
        Me.cmdOK.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdOK.Size = New System.Drawing.Size(80, 28)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdCancel.Size = New System.Drawing.Size(80, 28)
        Me.lblSecurity.Name = "lblSecurity"
        Me.lblSecurity.Text = "Only administrators can change these settings."
        Me.lblSecurity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSecurity.Visible = False
        Me.Panel1.Controls.Add(Me.lblSecurity)
        Me.Panel1.Controls.Add(Me.cmdOK)
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(900, 28)
        '
        'frmSettings
        '
        Me.AcceptButton = Me.cmdOK
        Me.CancelButton = Me.cmdCancel
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.treeMain)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
