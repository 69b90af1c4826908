Partial Class frmUserAccount
    Inherits GarnoDor.Controls.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
		Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserAccount))
		Dim UltraToolTipInfo34 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Click to set the e-Signature for this user.", Infragistics.Win.ToolTipImage.Default, "User Signature", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo35 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("picUserLogin.UltraToolTip"), Infragistics.Win.ToolTipImage.Default, "Login", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo36 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("pbPortrait.UltraToolTip"), Infragistics.Win.ToolTipImage.Default, "User Portrait", Infragistics.Win.DefaultableBoolean.[Default])
		Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem9 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolTipInfo37 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("lblUserLogin.UltraToolTip"), Infragistics.Win.ToolTipImage.Default, "Login", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo38 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("txtUserLogin.UltraToolTip"), Infragistics.Win.ToolTipImage.Default, "Login", Infragistics.Win.DefaultableBoolean.[Default])
		Dim ValueListItem10 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem11 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem12 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem13 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem14 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem15 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem16 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem17 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem18 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem19 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem20 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("UserDepartment", -1)
		Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
		Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentID", -1, 362318032, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
		Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Prime")
		Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Initiator")
		Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Preparer")
		Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Approver")
		Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Manager")
		Dim UltraGridColumn235 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Voter")
		Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Clerk")
		Dim UltraGridColumn236 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RollCallSort")
		Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Title")
		Dim UltraGridColumn237 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClerkPermissions", -1, 1366907078)
		Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraWinGridValueList3 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(362318032)
		Dim UltraWinGridValueList5 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(1366907078)
		Dim ValueListItem21 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem22 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem23 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem24 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim UltraToolTipInfo58 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Media Managers have permissions to all the Media" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "file management, webcasting tools and other MediaTraq" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "operations.", Infragistics.Win.ToolTipImage.Default, "Media Manager", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo56 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This checkbox indicates that this user will be available for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "selection as a Sponsor of a document when being entered.", Infragistics.Win.ToolTipImage.Default, "Sponsor", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo54 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Global Managers have permissions to all the setup" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "lists and dropdowns.  You can give users Manager" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "permissions in a single department by using the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Departmental permissions below.", Infragistics.Win.ToolTipImage.Default, "Global Manager", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo52 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Admin permissions simply gives the user access to the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "User Manager console and the ability to edit user accounts" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "along with access to any other technical settings or functions.", Infragistics.Win.ToolTipImage.Default, "Admin", Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Custom Fields can be defined in the Agency Settings.", Infragistics.Win.ToolTipImage.Default, "Custom Field 5", Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolTipInfo29 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Custom fields can be defined in the Agency Settings.", Infragistics.Win.ToolTipImage.Default, "Custom Field 2", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo30 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Custom Fields can be defined in the Agency Settings.", Infragistics.Win.ToolTipImage.Default, "Custom Field 4", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo31 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Custom Fields can be defined in the Agency Settings.", Infragistics.Win.ToolTipImage.Default, "Custom Field 3", Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolTipInfo12 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Custom fields can be defined in the Agency Settings.", Infragistics.Win.ToolTipImage.Default, "Custom Field 2", Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolTipInfo10 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Custom fields can be defined in the Agency Settings.", Infragistics.Win.ToolTipImage.Default, "Custom Field 1", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo8 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Custom Fields can be defined in the Agency Settings.", Infragistics.Win.ToolTipImage.Default, "Custom Field 2", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo9 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Custom Fields can be defined in the Agency Settings.", Infragistics.Win.ToolTipImage.Default, "Custom Field 1", Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolTipInfo11 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Custom fields can be defined in the Agency Settings.", Infragistics.Win.ToolTipImage.Default, "Custom Field 2", Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolTipInfo13 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Custom fields can be defined in the Agency Settings.", Infragistics.Win.ToolTipImage.Default, "Custom Field 1", Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolTipInfo46 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This option will prevent the nightly Dashboard from" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "being sent to this user.  The Email Dashboard must" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "also be enabled in the Agency settings.", Infragistics.Win.ToolTipImage.Default, "Disable Email Dashboard", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo45 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This option will prevent the MinuteTraq system from" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sending email notifications to this user.", Infragistics.Win.ToolTipImage.Default, "Disable Email Notices", Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("If this box is checked, this account will be Disable at the Time and Date shown.", Infragistics.Win.ToolTipImage.Default, "Disable on Date", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Select the Date and Time at which this user's password will expire.", Infragistics.Win.ToolTipImage.Default, "Disable on Date", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("If this box is checked, the user will be prompted to change the password the next time he/she logs in.", Infragistics.Win.ToolTipImage.Default, "Change Password", Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolTipInfo62 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Default Meeting Group is used when determining which" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "meeting list and documents to display by default on forms search" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "screens, reports, options...", Infragistics.Win.ToolTipImage.Default, "Default Meeting Group", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo32 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Default Meeting Group is used when determining which" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "meeting list and documents to display by default on forms search" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "screens, reports, options...", Infragistics.Win.ToolTipImage.Default, "Default Meeting Group", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("txtUserDelegate.UltraToolTip"), Infragistics.Win.ToolTipImage.Default, "Delegate Users", Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolTipInfo18 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("lblUserDelegate.UltraToolTip"), Infragistics.Win.ToolTipImage.Default, "Delegate Users", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo19 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("chkRecipientAutoUpdate.UltraToolTip"), Infragistics.Win.ToolTipImage.Default, "Update Recipient Automatically", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo20 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Click to view or edit the Recipient record that is linked" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to this user.", Infragistics.Win.ToolTipImage.Default, "Edit Recipient", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo22 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("chkNoApprovals.UltraToolTip"), Infragistics.Win.ToolTipImage.Default, "No Approvals", Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolTipInfo28 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("lblUserName.UltraToolTip"), Infragistics.Win.ToolTipImage.Default, "Full Name", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo15 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Inactive users can not sign-in to the software as well as" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "they are not available for selection on dropdowns and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "fields.", Infragistics.Win.ToolTipImage.Default, "Inactive", Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolTipInfo40 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("txtUserName.UltraToolTip"), Infragistics.Win.ToolTipImage.Default, "Full Name", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolbar18 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Main Menu")
		Dim PopupMenuTool18 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
		Dim UltraToolbar19 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Standard")
		Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
		Dim PopupMenuTool19 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
		Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
		Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
		Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim PopupMenuTool20 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PictureBox")
		Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PictureBoxSelect")
		Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PictureBoxClear")
		Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PictureBoxClear")
		Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PictureBoxSelect")
		Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SignatureClear")
		Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SignatureSelect")
		Dim PopupMenuTool21 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SignaturePopup")
		Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SignatureSelect")
		Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SignatureClear")
		Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
		Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
		Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
		Dim UltraToolTipInfo25 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("If this is checked, then the First Name, Middle Name, Last Name, Login, and Email will be filled in from the Full Name.", Infragistics.Win.ToolTipImage.Default, "Disabled", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo39 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This user has been locked out by the security system." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To unlock the user account, uncheck this box.", Infragistics.Win.ToolTipImage.Default, "Security Lock", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo14 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("User accounts that are disabled can no longer log in" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to the software.  A user can remain ""Active"" but be denied" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "login access which would still allow the user to show up on" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dropdown fields.", Infragistics.Win.ToolTipImage.Default, "Disabled", Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolTipInfo78 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Default Meeting Group is used when determining which" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "meeting list and documents to display by default on forms search" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "screens, reports, options...", Infragistics.Win.ToolTipImage.Default, "Default Meeting Group", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo64 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Default Meeting Group is used when determining which" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "meeting list and documents to display by default on forms search" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "screens, reports, options...", Infragistics.Win.ToolTipImage.Default, "Default Meeting Group", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo63 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("CsvBox1.UltraToolTip"), Infragistics.Win.ToolTipImage.Default, "Delegate Users", Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolTipInfo65 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("Label6.UltraToolTip"), Infragistics.Win.ToolTipImage.Default, "Delegate Users", Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo23 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Click to view or edit the Recipient record that is linked" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to this user.", Infragistics.Win.ToolTipImage.Default, "Edit Recipient", Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance2223 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.pgeGeneral = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel3 = New MinuteTraq.GarnoDor.Controls.Panel()
        Me.Label1 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label11 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblPasswordConfirm = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblSignatureHelp = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtPasswordConfirm = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.pbSignature = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblPassword = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label10 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtPassword = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.picUserLogin = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.pbPortrait = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblPhone = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label2 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboSalutation = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblAgencyInformation = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtLastName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label13 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtPhone = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblUserLogin = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblFirstName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtUserLogin = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.txtFirstName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.txtMiddleName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblSalutation = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblMiddleName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboTitle = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblTitle = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblLastName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtEmail = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblEmail = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pgePermissions = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridUserDepartment = New MinuteTraq.GarnoDor.Controls.Grid()
        Me.dsMain = New M2Common.DB()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkClerkBoardsAndCommissions = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkClerk = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkClerkLetterFactory = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkClerkAgenda = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkMediaManager = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSponsor = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkManager = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkClerkMinutes = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAdmin = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblUserDeparment = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pgeOther = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.txtRefText5 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblRefText5 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtRefText4 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.txtRefText3 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblRefText4 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblRefText3 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtRefText2 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.txtRefText1 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblRefText2 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblRefText1 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblCustomFields = New MinuteTraq.GarnoDor.Controls.Label()
        Me.linCustomFields = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkNoEmailDashboard = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkNoEmailNotices = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label7 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label9 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblRecipientInfo = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkSecurityAccountExpires = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtSecurityExpires = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.chkSecurityUserMustChangePW = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblSecurity = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label8 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.linRecipientInfo = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboMeetingGroupID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblMeetingGroupID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtUserDelegate = New MinuteTraq.GarnoDor.Controls.CSVBox()
        Me.lblUserDelegate = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkRecipientAutoUpdate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lnkEditRecipient = New System.Windows.Forms.LinkLabel()
        Me.chkNoApprovals = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblUserName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.cmdNext = New Infragistics.Win.Misc.UltraButton()
        Me.chkInactive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblFormTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.txtUserName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.frmUserAccount_Fill_Panel = New System.Windows.Forms.Panel()
        Me.tabMain = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.chkAutoFill = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkSecurityLock = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDisabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        Me._frmUserAccount_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmUserAccount_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmUserAccount_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmUserAccount_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tipMain = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.ComboTextBox1 = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label5 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.CsvBox1 = New MinuteTraq.GarnoDor.Controls.CSVBox()
        Me.Label6 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label4 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pgeGeneral.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.txtPasswordConfirm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSalutation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMiddleName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgePermissions.SuspendLayout()
        CType(Me.gridUserDepartment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.chkClerkBoardsAndCommissions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkClerk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkClerkLetterFactory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkClerkAgenda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMediaManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSponsor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkClerkMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAdmin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeOther.SuspendLayout()
        CType(Me.txtRefText5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefText4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefText3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefText2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefText1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNoEmailDashboard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNoEmailNotices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSecurityAccountExpires, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSecurityExpires, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSecurityUserMustChangePW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMeetingGroupID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserDelegate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRecipientAutoUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNoApprovals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInactive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmUserAccount_Fill_Panel.SuspendLayout()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        CType(Me.chkAutoFill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.chkSecurityLock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDisabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboTextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CsvBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pgeGeneral
        '
        Me.pgeGeneral.Controls.Add(Me.Panel3)
        Me.pgeGeneral.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeGeneral.Name = "pgeGeneral"
        Me.pgeGeneral.Size = New System.Drawing.Size(1787, 906)
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.lblPasswordConfirm)
        Me.Panel3.Controls.Add(Me.lblSignatureHelp)
        Me.Panel3.Controls.Add(Me.txtPasswordConfirm)
        Me.Panel3.Controls.Add(Me.pbSignature)
        Me.Panel3.Controls.Add(Me.lblPassword)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.txtPassword)
        Me.Panel3.Controls.Add(Me.picUserLogin)
        Me.Panel3.Controls.Add(Me.pbPortrait)
        Me.Panel3.Controls.Add(Me.lblPhone)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.cboSalutation)
        Me.Panel3.Controls.Add(Me.lblAgencyInformation)
        Me.Panel3.Controls.Add(Me.txtLastName)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.txtPhone)
        Me.Panel3.Controls.Add(Me.lblUserLogin)
        Me.Panel3.Controls.Add(Me.lblFirstName)
        Me.Panel3.Controls.Add(Me.txtUserLogin)
        Me.Panel3.Controls.Add(Me.txtFirstName)
        Me.Panel3.Controls.Add(Me.txtMiddleName)
        Me.Panel3.Controls.Add(Me.lblSalutation)
        Me.Panel3.Controls.Add(Me.lblMiddleName)
        Me.Panel3.Controls.Add(Me.cboTitle)
        Me.Panel3.Controls.Add(Me.lblTitle)
        Me.Panel3.Controls.Add(Me.lblLastName)
        Me.Panel3.Controls.Add(Me.txtEmail)
        Me.Panel3.Controls.Add(Me.lblEmail)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1787, 906)
        Me.Panel3.TabIndex = 32
        '
        'Label1
        '
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.Label1.Appearance = Appearance8
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(10, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "User Login"
        '
        'Label11
        '
        Appearance9.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.Label11.Appearance = Appearance9
        Me.Label11.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(294, 221)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(156, 57)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "Portrait image will be scaled to 85 x 100 on the web portal."
        '
        'lblPasswordConfirm
        '
        Me.lblPasswordConfirm.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPasswordConfirm.Location = New System.Drawing.Point(218, 63)
        Me.lblPasswordConfirm.Name = "lblPasswordConfirm"
        Me.lblPasswordConfirm.Size = New System.Drawing.Size(48, 16)
        Me.lblPasswordConfirm.TabIndex = 7
        Me.lblPasswordConfirm.Text = "Confirm"
        Me.lblPasswordConfirm.Visible = False
        '
        'lblSignatureHelp
        '
        Appearance10.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.lblSignatureHelp.Appearance = Appearance10
        Me.lblSignatureHelp.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSignatureHelp.Location = New System.Drawing.Point(90, 462)
        Me.lblSignatureHelp.Name = "lblSignatureHelp"
        Me.lblSignatureHelp.Size = New System.Drawing.Size(396, 41)
        Me.lblSignatureHelp.TabIndex = 30
        Me.lblSignatureHelp.Text = resources.GetString("lblSignatureHelp.Text")
        '
        'txtPasswordConfirm
        '
        Me.txtPasswordConfirm.Location = New System.Drawing.Point(266, 59)
        Me.txtPasswordConfirm.MaxLength = 20
        Me.txtPasswordConfirm.Name = "txtPasswordConfirm"
        Me.txtPasswordConfirm.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPasswordConfirm.Size = New System.Drawing.Size(116, 21)
        Me.txtPasswordConfirm.TabIndex = 8
        Me.txtPasswordConfirm.Visible = False
        '
        'pbSignature
        '
        Me.pbSignature.BackColor = System.Drawing.Color.Transparent
        Me.pbSignature.BorderShadowColor = System.Drawing.Color.Empty
        Me.pbSignature.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.tbForm.SetContextMenuUltra(Me.pbSignature, "SignaturePopup")
        Me.pbSignature.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbSignature.Location = New System.Drawing.Point(90, 333)
        Me.pbSignature.Name = "pbSignature"
        Me.pbSignature.Size = New System.Drawing.Size(352, 123)
        Me.pbSignature.TabIndex = 29
        UltraToolTipInfo34.ToolTipText = "Click to set the e-Signature for this user."
        UltraToolTipInfo34.ToolTipTitle = "User Signature"
        Me.tipMain.SetUltraToolTip(Me.pbSignature, UltraToolTipInfo34)
        '
        'lblPassword
        '
        Me.lblPassword.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPassword.Location = New System.Drawing.Point(18, 63)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(72, 16)
        Me.lblPassword.TabIndex = 5
        Me.lblPassword.Text = "Password"
        '
        'Label10
        '
        Me.Label10.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(18, 333)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 16)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "E-Signature"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(90, 59)
        Me.txtPassword.MaxLength = 20
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword.RequiredFieldText = "Password is Required for New Users"
        Me.txtPassword.Size = New System.Drawing.Size(116, 21)
        Me.txtPassword.TabIndex = 6
        '
        'picUserLogin
        '
        Me.picUserLogin.BackColor = System.Drawing.Color.Transparent
        Me.picUserLogin.BorderShadowColor = System.Drawing.Color.Empty
        Me.picUserLogin.Image = CType(resources.GetObject("picUserLogin.Image"), Object)
        Me.picUserLogin.Location = New System.Drawing.Point(382, 31)
        Me.picUserLogin.Name = "picUserLogin"
        Me.picUserLogin.Size = New System.Drawing.Size(24, 20)
        Me.picUserLogin.TabIndex = 4
        UltraToolTipInfo35.ToolTipText = resources.GetString("UltraToolTipInfo34.ToolTipText")
        UltraToolTipInfo35.ToolTipTitle = "Login"
        Me.tipMain.SetUltraToolTip(Me.picUserLogin, UltraToolTipInfo35)
        '
        'pbPortrait
        '
        Me.pbPortrait.BackColor = System.Drawing.Color.Transparent
        Me.pbPortrait.BorderShadowColor = System.Drawing.Color.Empty
        Me.pbPortrait.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.tbForm.SetContextMenuUltra(Me.pbPortrait, "PictureBox")
        Me.pbPortrait.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbPortrait.DefaultImage = CType(resources.GetObject("pbPortrait.DefaultImage"), System.Drawing.Image)
        Me.pbPortrait.Location = New System.Drawing.Point(294, 115)
        Me.pbPortrait.Name = "pbPortrait"
        Me.pbPortrait.Size = New System.Drawing.Size(88, 100)
        Me.pbPortrait.TabIndex = 27
        UltraToolTipInfo36.ToolTipText = resources.GetString("UltraToolTipInfo35.ToolTipText")
        UltraToolTipInfo36.ToolTipTitle = "User Portrait"
        Me.tipMain.SetUltraToolTip(Me.pbPortrait, UltraToolTipInfo36)
        '
        'lblPhone
        '
        Me.lblPhone.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPhone.Location = New System.Drawing.Point(18, 267)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(72, 16)
        Me.lblPhone.TabIndex = 21
        Me.lblPhone.Text = "Phone"
        '
        'Label2
        '
        Me.Label2.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(62, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(400, 2)
        Me.Label2.TabIndex = 1
        '
        'cboSalutation
        '
        Me.cboSalutation.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.cboSalutation.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        ValueListItem7.DataValue = "Mr."
        ValueListItem7.DisplayText = "Mr."
        ValueListItem8.DataValue = "Mrs."
        ValueListItem8.DisplayText = "Mrs."
        ValueListItem9.DataValue = "Ms."
        ValueListItem9.DisplayText = "Ms."
        Me.cboSalutation.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem7, ValueListItem8, ValueListItem9})
        Me.cboSalutation.LimitToList = False
        Me.cboSalutation.Location = New System.Drawing.Point(90, 115)
        Me.cboSalutation.MaxLength = 50
        Me.cboSalutation.Name = "cboSalutation"
        Me.cboSalutation.SelectedValue = Nothing
        Me.cboSalutation.Size = New System.Drawing.Size(116, 21)
        Me.cboSalutation.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboSalutation.TabIndex = 12
        '
        'lblAgencyInformation
        '
        Appearance37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.lblAgencyInformation.Appearance = Appearance37
        Me.lblAgencyInformation.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAgencyInformation.Location = New System.Drawing.Point(10, 91)
        Me.lblAgencyInformation.Name = "lblAgencyInformation"
        Me.lblAgencyInformation.Size = New System.Drawing.Size(104, 17)
        Me.lblAgencyInformation.TabIndex = 9
        Me.lblAgencyInformation.Text = "Contact Information"
        '
        'txtLastName
        '
        Me.txtLastName.CharacterCasing = MinuteTraq.GarnoDor.Controls.CharacterCasing.Proper
        Me.txtLastName.InvalidCharacters = ",;"
        Me.txtLastName.Location = New System.Drawing.Point(90, 199)
        Me.txtLastName.MaxLength = 50
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.RequiredField = True
        Me.txtLastName.Size = New System.Drawing.Size(152, 21)
        Me.txtLastName.TabIndex = 18
        '
        'Label13
        '
        Me.Label13.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(102, 99)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(360, 1)
        Me.Label13.TabIndex = 10
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(90, 264)
        Me.txtPhone.MaxLength = 25
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(152, 21)
        Me.txtPhone.TabIndex = 22
        '
        'lblUserLogin
        '
        Me.lblUserLogin.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserLogin.Location = New System.Drawing.Point(18, 35)
        Me.lblUserLogin.Name = "lblUserLogin"
        Me.lblUserLogin.Size = New System.Drawing.Size(72, 16)
        Me.lblUserLogin.TabIndex = 2
        Me.lblUserLogin.Text = "Login"
        UltraToolTipInfo37.ToolTipText = resources.GetString("UltraToolTipInfo36.ToolTipText")
        UltraToolTipInfo37.ToolTipTitle = "Login"
        Me.tipMain.SetUltraToolTip(Me.lblUserLogin, UltraToolTipInfo37)
        '
        'lblFirstName
        '
        Me.lblFirstName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFirstName.Location = New System.Drawing.Point(18, 147)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(72, 16)
        Me.lblFirstName.TabIndex = 13
        Me.lblFirstName.Text = "First Name"
        '
        'txtUserLogin
        '
        Me.txtUserLogin.InvalidCharacters = ",;:"
        Me.txtUserLogin.Location = New System.Drawing.Point(90, 31)
        Me.txtUserLogin.MaxLength = 100
        Me.txtUserLogin.Name = "txtUserLogin"
        Me.txtUserLogin.RequiredField = True
        Me.txtUserLogin.Size = New System.Drawing.Size(292, 21)
        Me.txtUserLogin.TabIndex = 3
        UltraToolTipInfo38.ToolTipText = resources.GetString("UltraToolTipInfo37.ToolTipText")
        UltraToolTipInfo38.ToolTipTitle = "Login"
        Me.tipMain.SetUltraToolTip(Me.txtUserLogin, UltraToolTipInfo38)
        '
        'txtFirstName
        '
        Me.txtFirstName.CharacterCasing = MinuteTraq.GarnoDor.Controls.CharacterCasing.Proper
        Me.txtFirstName.InvalidCharacters = ",;"
        Me.txtFirstName.Location = New System.Drawing.Point(90, 143)
        Me.txtFirstName.MaxLength = 50
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.RequiredField = True
        Me.txtFirstName.Size = New System.Drawing.Size(152, 21)
        Me.txtFirstName.TabIndex = 14
        '
        'txtMiddleName
        '
        Me.txtMiddleName.CharacterCasing = MinuteTraq.GarnoDor.Controls.CharacterCasing.Proper
        Me.txtMiddleName.InvalidCharacters = ",;"
        Me.txtMiddleName.Location = New System.Drawing.Point(90, 171)
        Me.txtMiddleName.MaxLength = 50
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(152, 21)
        Me.txtMiddleName.TabIndex = 16
        '
        'lblSalutation
        '
        Me.lblSalutation.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSalutation.Location = New System.Drawing.Point(18, 119)
        Me.lblSalutation.Name = "lblSalutation"
        Me.lblSalutation.Size = New System.Drawing.Size(72, 16)
        Me.lblSalutation.TabIndex = 11
        Me.lblSalutation.Text = "Salutation"
        '
        'lblMiddleName
        '
        Me.lblMiddleName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMiddleName.Location = New System.Drawing.Point(18, 175)
        Me.lblMiddleName.Name = "lblMiddleName"
        Me.lblMiddleName.Size = New System.Drawing.Size(72, 16)
        Me.lblMiddleName.TabIndex = 15
        Me.lblMiddleName.Text = "Middle Name"
        '
        'cboTitle
        '
        Me.cboTitle.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.cboTitle.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        ValueListItem10.DataValue = "Assistant"
        ValueListItem10.DisplayText = "Assistant"
        ValueListItem11.DataValue = "Board Member"
        ValueListItem11.DisplayText = "Board Member"
        ValueListItem12.DataValue = "Chairman"
        ValueListItem12.DisplayText = "Chairman"
        ValueListItem13.DataValue = "Commissioner"
        ValueListItem13.DisplayText = "Commissioner"
        ValueListItem14.DataValue = "Councilman"
        ValueListItem14.DisplayText = "Councilman"
        ValueListItem15.DataValue = "Councilwoman"
        ValueListItem15.DisplayText = "Councilwoman"
        ValueListItem16.DataValue = "Secretary"
        ValueListItem16.DisplayText = "Secretary"
        ValueListItem17.DataValue = "Supervisor"
        ValueListItem17.DisplayText = "Supervisor"
        ValueListItem18.DataValue = "Town Clerk"
        ValueListItem18.DisplayText = "Town Clerk"
        ValueListItem19.DataValue = "Trustee"
        ValueListItem19.DisplayText = "Trustee"
        ValueListItem20.DataValue = "Vice Chairman"
        ValueListItem20.DisplayText = "Vice Chairman"
        Me.cboTitle.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem10, ValueListItem11, ValueListItem12, ValueListItem13, ValueListItem14, ValueListItem15, ValueListItem16, ValueListItem17, ValueListItem18, ValueListItem19, ValueListItem20})
        Me.cboTitle.LimitToList = False
        Me.cboTitle.Location = New System.Drawing.Point(90, 227)
        Me.cboTitle.MaxLength = 50
        Me.cboTitle.Name = "cboTitle"
        Me.cboTitle.SelectedValue = Nothing
        Me.cboTitle.Size = New System.Drawing.Size(152, 21)
        Me.cboTitle.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboTitle.TabIndex = 20
        '
        'lblTitle
        '
        Me.lblTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTitle.Location = New System.Drawing.Point(18, 231)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(72, 16)
        Me.lblTitle.TabIndex = 19
        Me.lblTitle.Text = "Title"
        '
        'lblLastName
        '
        Me.lblLastName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLastName.Location = New System.Drawing.Point(18, 203)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(72, 16)
        Me.lblLastName.TabIndex = 17
        Me.lblLastName.Text = "Last Name"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(90, 297)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(288, 21)
        Me.txtEmail.TabIndex = 26
        Me.txtEmail.Validator = MinuteTraq.GarnoDor.Controls.Validators.[Email]
        '
        'lblEmail
        '
        Me.lblEmail.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEmail.Location = New System.Drawing.Point(18, 297)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(72, 16)
        Me.lblEmail.TabIndex = 25
        Me.lblEmail.Text = "Email"
        '
        'pgePermissions
        '
        Me.pgePermissions.Controls.Add(Me.gridUserDepartment)
        Me.pgePermissions.Controls.Add(Me.Panel1)
        Me.pgePermissions.Location = New System.Drawing.Point(1, 23)
        Me.pgePermissions.Name = "pgePermissions"
        Me.pgePermissions.Padding = New System.Windows.Forms.Padding(8, 0, 16, 0)
        Me.pgePermissions.Size = New System.Drawing.Size(1787, 906)
        '
        'gridUserDepartment
        '
        Me.gridUserDepartment.DataSource = Me.dsMain.UserDepartment
        Appearance16.BackColor = System.Drawing.Color.White
        Me.gridUserDepartment.DisplayLayout.Appearance = Appearance16
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn2.Header.Caption = "Department"
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Width = 140
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Width = 37
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn4.Header.Caption = "Initiate"
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.Width = 41
        UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn5.Header.Caption = "Prepare"
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.Width = 47
        UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn6.Header.Caption = "Approve"
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn6.Width = 48
        UltraGridColumn7.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn7.Width = 49
        UltraGridColumn235.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn235.Header.VisiblePosition = 7
        UltraGridColumn235.Width = 30
        UltraGridColumn8.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn8.Header.VisiblePosition = 8
        UltraGridColumn8.Hidden = True
        UltraGridColumn8.Width = 34
        UltraGridColumn236.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn236.Header.VisiblePosition = 9
        UltraGridColumn236.Hidden = True
        UltraGridColumn9.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn9.Header.VisiblePosition = 11
        UltraGridColumn237.Header.Caption = "Clerk"
        UltraGridColumn237.Header.VisiblePosition = 10
        UltraGridColumn237.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
        UltraGridColumn237.Width = 55
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn235, UltraGridColumn8, UltraGridColumn236, UltraGridColumn9, UltraGridColumn237})
        UltraGridBand1.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
        UltraGridBand1.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridBand1.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridUserDepartment.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridUserDepartment.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.[Solid]
        Me.gridUserDepartment.DisplayLayout.MaxBandDepth = 1
        Me.gridUserDepartment.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
        Me.gridUserDepartment.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridUserDepartment.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Appearance38.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridUserDepartment.DisplayLayout.Override.CellAppearance = Appearance38
        Me.gridUserDepartment.DisplayLayout.Override.CellPadding = 0
        Me.gridUserDepartment.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance39.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridUserDepartment.DisplayLayout.Override.RowAppearance = Appearance39
        Appearance40.BackColor = System.Drawing.Color.White
        Me.gridUserDepartment.DisplayLayout.Override.TemplateAddRowAppearance = Appearance40
        Appearance20.BackColor = System.Drawing.Color.White
        Me.gridUserDepartment.DisplayLayout.Override.TemplateAddRowCellAppearance = Appearance20
        Me.gridUserDepartment.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridUserDepartment.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        UltraWinGridValueList3.Key = "Department"
        UltraWinGridValueList3.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        UltraWinGridValueList3.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        UltraWinGridValueList5.Key = "Permissions"
        UltraWinGridValueList5.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueListItem21.DataValue = CType(0, Byte)
        ValueListItem21.DisplayText = "None"
        ValueListItem22.DataValue = CType(1, Byte)
        ValueListItem22.DisplayText = "Agenda"
        ValueListItem23.DataValue = CType(6, Byte)
        ValueListItem23.DisplayText = "Minutes"
        ValueListItem24.DataValue = CType(8, Byte)
        ValueListItem24.DisplayText = "Boards & Commissions"
        ValueListItem1.DataValue = CType(255, Byte)
        ValueListItem1.DisplayText = "Full"
        UltraWinGridValueList5.ValueListItems.Add(ValueListItem21)
        UltraWinGridValueList5.ValueListItems.Add(ValueListItem22)
        UltraWinGridValueList5.ValueListItems.Add(ValueListItem23)
        If hasBnC Then UltraWinGridValueList5.ValueListItems.Add(ValueListItem24)
        UltraWinGridValueList5.ValueListItems.Add(ValueListItem1)
        Me.gridUserDepartment.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {UltraWinGridValueList3, UltraWinGridValueList5})
        Me.gridUserDepartment.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridUserDepartment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridUserDepartment.EditModeOnEnter = True
        Me.gridUserDepartment.ExcelArrowNavigation = True
        Me.gridUserDepartment.Location = New System.Drawing.Point(8, 162)
        Me.gridUserDepartment.Name = "gridUserDepartment"
        Me.gridUserDepartment.Size = New System.Drawing.Size(1763, 744)
        Me.gridUserDepartment.TabIndex = 1
        '
        'dsMain
        '
        Me.dsMain.DataSetName = "DB_1_0"
        Me.dsMain.EnforceConstraints = False
        Me.dsMain.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.chkClerkBoardsAndCommissions)
        Me.Panel1.Controls.Add(Me.chkClerk)
        Me.Panel1.Controls.Add(Me.chkClerkLetterFactory)
        Me.Panel1.Controls.Add(Me.chkClerkAgenda)
        Me.Panel1.Controls.Add(Me.chkMediaManager)
        Me.Panel1.Controls.Add(Me.chkSponsor)
        Me.Panel1.Controls.Add(Me.chkManager)
        Me.Panel1.Controls.Add(Me.chkClerkMinutes)
        Me.Panel1.Controls.Add(Me.chkAdmin)
        Me.Panel1.Controls.Add(Me.lblUserDeparment)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(8, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1763, 162)
        Me.Panel1.TabIndex = 0
        '
        'chkClerkBoardsAndCommissions
        '
        Me.chkClerkBoardsAndCommissions.BackColor = System.Drawing.Color.Transparent
        Me.chkClerkBoardsAndCommissions.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkClerkBoardsAndCommissions.Enabled = False
        Me.chkClerkBoardsAndCommissions.Location = New System.Drawing.Point(392, 86)
        Me.chkClerkBoardsAndCommissions.Name = "chkClerkBoardsAndCommissions"
        Me.chkClerkBoardsAndCommissions.Size = New System.Drawing.Size(148, 20)
        Me.chkClerkBoardsAndCommissions.TabIndex = 9
        Me.chkClerkBoardsAndCommissions.Text = "Boards & Commissions"
        '
        'chkClerk
        '
        Me.chkClerk.BackColor = System.Drawing.Color.Transparent
        Me.chkClerk.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkClerk.Location = New System.Drawing.Point(4, 85)
        Me.chkClerk.Name = "chkClerk"
        Me.chkClerk.Size = New System.Drawing.Size(95, 20)
        Me.chkClerk.TabIndex = 8
        Me.chkClerk.Text = "Clerk"
        '
        'chkClerkLetterFactory
        '
        Me.chkClerkLetterFactory.BackColor = System.Drawing.Color.Transparent
        Me.chkClerkLetterFactory.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkClerkLetterFactory.Enabled = False
        Me.chkClerkLetterFactory.Location = New System.Drawing.Point(282, 85)
        Me.chkClerkLetterFactory.Name = "chkClerkLetterFactory"
        Me.chkClerkLetterFactory.Size = New System.Drawing.Size(125, 20)
        Me.chkClerkLetterFactory.TabIndex = 7
        Me.chkClerkLetterFactory.Text = "Letter Factory"
        '
        'chkClerkAgenda
        '
        Me.chkClerkAgenda.BackColor = System.Drawing.Color.Transparent
        Me.chkClerkAgenda.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkClerkAgenda.Enabled = False
        Me.chkClerkAgenda.Location = New System.Drawing.Point(105, 86)
        Me.chkClerkAgenda.Name = "chkClerkAgenda"
        Me.chkClerkAgenda.Size = New System.Drawing.Size(84, 20)
        Me.chkClerkAgenda.TabIndex = 6
        Me.chkClerkAgenda.Text = "Agenda"
        '
        'chkMediaManager
        '
        Me.chkMediaManager.BackColor = System.Drawing.Color.Transparent
        Me.chkMediaManager.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkMediaManager.Location = New System.Drawing.Point(4, 60)
        Me.chkMediaManager.Name = "chkMediaManager"
        Me.chkMediaManager.Size = New System.Drawing.Size(372, 20)
        Me.chkMediaManager.TabIndex = 2
        Me.chkMediaManager.Text = "Media Manager - This user can manage media files and webcasts."
        UltraToolTipInfo58.ToolTipText = "Media Managers have permissions to all the Media" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "file management, webcasting tools and other MediaTraq" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "operations."
        UltraToolTipInfo58.ToolTipTitle = "Media Manager"
        Me.tipMain.SetUltraToolTip(Me.chkMediaManager, UltraToolTipInfo58)
        '
        'chkSponsor
        '
        Me.chkSponsor.BackColor = System.Drawing.Color.Transparent
        Me.chkSponsor.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSponsor.Location = New System.Drawing.Point(4, 111)
        Me.chkSponsor.Name = "chkSponsor"
        Me.chkSponsor.Size = New System.Drawing.Size(348, 20)
        Me.chkSponsor.TabIndex = 4
        Me.chkSponsor.Text = "Sponsor - This user can Sponsor documents & legislation."
        UltraToolTipInfo56.ToolTipText = "This checkbox indicates that this user will be available for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "selection as a Sponsor of a document when being entered."
        UltraToolTipInfo56.ToolTipTitle = "Sponsor"
        Me.tipMain.SetUltraToolTip(Me.chkSponsor, UltraToolTipInfo56)
        '
        'chkManager
        '
        Me.chkManager.BackColor = System.Drawing.Color.Transparent
        Me.chkManager.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkManager.Location = New System.Drawing.Point(4, 36)
        Me.chkManager.Name = "chkManager"
        Me.chkManager.Size = New System.Drawing.Size(348, 20)
        Me.chkManager.TabIndex = 1
        Me.chkManager.Text = "Manager - This user can manage setup lists (Categories...)"
        UltraToolTipInfo54.ToolTipText = "Global Managers have permissions to all the setup" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "lists and dropdowns.  You can give users Manager" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "permissions in a single department by using the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Departmental permissions below."
        UltraToolTipInfo54.ToolTipTitle = "Global Manager"
        Me.tipMain.SetUltraToolTip(Me.chkManager, UltraToolTipInfo54)
        '
        'chkClerkMinutes
        '
        Me.chkClerkMinutes.BackColor = System.Drawing.Color.Transparent
        Me.chkClerkMinutes.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkClerkMinutes.Enabled = False
        Me.chkClerkMinutes.Location = New System.Drawing.Point(195, 86)
        Me.chkClerkMinutes.Name = "chkClerkMinutes"
        Me.chkClerkMinutes.Size = New System.Drawing.Size(95, 20)
        Me.chkClerkMinutes.TabIndex = 3
        Me.chkClerkMinutes.Text = "Minutes"
        '
        'chkAdmin
        '
        Me.chkAdmin.BackColor = System.Drawing.Color.Transparent
        Me.chkAdmin.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkAdmin.Location = New System.Drawing.Point(4, 12)
        Me.chkAdmin.Name = "chkAdmin"
        Me.chkAdmin.Size = New System.Drawing.Size(348, 20)
        Me.chkAdmin.TabIndex = 0
        Me.chkAdmin.Text = "Admin - This user can manage User Accounts, Settings..."
        UltraToolTipInfo52.ToolTipText = "Admin permissions simply gives the user access to the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "User Manager console and the ability to edit user accounts" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "along with access to any other technical settings or functio" &
            "ns."
        UltraToolTipInfo52.ToolTipTitle = "Admin"
        Me.tipMain.SetUltraToolTip(Me.chkAdmin, UltraToolTipInfo52)
        '
        'lblUserDeparment
        '
        Appearance11.TextHAlignAsString = "Left"
        Appearance11.TextVAlignAsString = "Middle"
        Me.lblUserDeparment.Appearance = Appearance11
        Me.lblUserDeparment.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserDeparment.Location = New System.Drawing.Point(4, 137)
        Me.lblUserDeparment.Name = "lblUserDeparment"
        Me.lblUserDeparment.Size = New System.Drawing.Size(340, 20)
        Me.lblUserDeparment.TabIndex = 5
        Me.lblUserDeparment.Text = "Allow this user work in the following Departments && Groups:"
        '
        'pgeOther
        '
        Me.pgeOther.Controls.Add(Me.txtRefText5)
        Me.pgeOther.Controls.Add(Me.lblRefText5)
        Me.pgeOther.Controls.Add(Me.txtRefText4)
        Me.pgeOther.Controls.Add(Me.txtRefText3)
        Me.pgeOther.Controls.Add(Me.lblRefText4)
        Me.pgeOther.Controls.Add(Me.lblRefText3)
        Me.pgeOther.Controls.Add(Me.txtRefText2)
        Me.pgeOther.Controls.Add(Me.txtRefText1)
        Me.pgeOther.Controls.Add(Me.lblRefText2)
        Me.pgeOther.Controls.Add(Me.lblRefText1)
        Me.pgeOther.Controls.Add(Me.lblCustomFields)
        Me.pgeOther.Controls.Add(Me.linCustomFields)
        Me.pgeOther.Controls.Add(Me.chkNoEmailDashboard)
        Me.pgeOther.Controls.Add(Me.chkNoEmailNotices)
        Me.pgeOther.Controls.Add(Me.Label7)
        Me.pgeOther.Controls.Add(Me.Label9)
        Me.pgeOther.Controls.Add(Me.lblRecipientInfo)
        Me.pgeOther.Controls.Add(Me.chkSecurityAccountExpires)
        Me.pgeOther.Controls.Add(Me.txtSecurityExpires)
        Me.pgeOther.Controls.Add(Me.chkSecurityUserMustChangePW)
        Me.pgeOther.Controls.Add(Me.lblSecurity)
        Me.pgeOther.Controls.Add(Me.Label8)
        Me.pgeOther.Controls.Add(Me.linRecipientInfo)
        Me.pgeOther.Controls.Add(Me.cboMeetingGroupID)
        Me.pgeOther.Controls.Add(Me.lblMeetingGroupID)
        Me.pgeOther.Controls.Add(Me.txtUserDelegate)
        Me.pgeOther.Controls.Add(Me.lblUserDelegate)
        Me.pgeOther.Controls.Add(Me.chkRecipientAutoUpdate)
        Me.pgeOther.Controls.Add(Me.lnkEditRecipient)
        Me.pgeOther.Controls.Add(Me.chkNoApprovals)
        Me.pgeOther.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeOther.Name = "pgeOther"
        Me.pgeOther.Size = New System.Drawing.Size(1787, 906)
        '
        'txtRefText5
        '
        Me.txtRefText5.Location = New System.Drawing.Point(16, 537)
        Me.txtRefText5.MaxLength = 100
        Me.txtRefText5.Name = "txtRefText5"
        Me.txtRefText5.RequiredField = True
        Me.txtRefText5.Size = New System.Drawing.Size(398, 21)
        Me.txtRefText5.TabIndex = 29
        UltraToolTipInfo7.ToolTipText = "Custom Fields can be defined in the Agency Settings."
        UltraToolTipInfo7.ToolTipTitle = "Custom Field 5"
        Me.tipMain.SetUltraToolTip(Me.txtRefText5, UltraToolTipInfo7)
        Me.txtRefText5.Visible = False
        '
        'lblRefText5
        '
        Appearance42.TextVAlignAsString = "Middle"
        Me.lblRefText5.Appearance = Appearance42
        Me.lblRefText5.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRefText5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRefText5.Location = New System.Drawing.Point(16, 525)
        Me.lblRefText5.Name = "lblRefText5"
        Me.lblRefText5.Size = New System.Drawing.Size(398, 12)
        Me.lblRefText5.TabIndex = 28
        Me.lblRefText5.Text = "Custom Field 5"
        UltraToolTipInfo29.ToolTipText = "Custom fields can be defined in the Agency Settings."
        UltraToolTipInfo29.ToolTipTitle = "Custom Field 2"
        Me.tipMain.SetUltraToolTip(Me.lblRefText5, UltraToolTipInfo29)
        Me.lblRefText5.Visible = False
        '
        'txtRefText4
        '
        Me.txtRefText4.Location = New System.Drawing.Point(16, 499)
        Me.txtRefText4.MaxLength = 100
        Me.txtRefText4.Name = "txtRefText4"
        Me.txtRefText4.RequiredField = True
        Me.txtRefText4.Size = New System.Drawing.Size(398, 21)
        Me.txtRefText4.TabIndex = 27
        UltraToolTipInfo30.ToolTipText = "Custom Fields can be defined in the Agency Settings."
        UltraToolTipInfo30.ToolTipTitle = "Custom Field 4"
        Me.tipMain.SetUltraToolTip(Me.txtRefText4, UltraToolTipInfo30)
        Me.txtRefText4.Visible = False
        '
        'txtRefText3
        '
        Me.txtRefText3.Location = New System.Drawing.Point(16, 461)
        Me.txtRefText3.MaxLength = 100
        Me.txtRefText3.Name = "txtRefText3"
        Me.txtRefText3.RequiredField = True
        Me.txtRefText3.Size = New System.Drawing.Size(398, 21)
        Me.txtRefText3.TabIndex = 25
        UltraToolTipInfo31.ToolTipText = "Custom Fields can be defined in the Agency Settings."
        UltraToolTipInfo31.ToolTipTitle = "Custom Field 3"
        Me.tipMain.SetUltraToolTip(Me.txtRefText3, UltraToolTipInfo31)
        Me.txtRefText3.Visible = False
        '
        'lblRefText4
        '
        Appearance43.TextVAlignAsString = "Middle"
        Me.lblRefText4.Appearance = Appearance43
        Me.lblRefText4.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRefText4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRefText4.Location = New System.Drawing.Point(16, 487)
        Me.lblRefText4.Name = "lblRefText4"
        Me.lblRefText4.Size = New System.Drawing.Size(398, 12)
        Me.lblRefText4.TabIndex = 26
        Me.lblRefText4.Text = "Custom Field 4"
        UltraToolTipInfo12.ToolTipText = "Custom fields can be defined in the Agency Settings."
        UltraToolTipInfo12.ToolTipTitle = "Custom Field 2"
        Me.tipMain.SetUltraToolTip(Me.lblRefText4, UltraToolTipInfo12)
        Me.lblRefText4.Visible = False
        '
        'lblRefText3
        '
        Appearance44.TextVAlignAsString = "Middle"
        Me.lblRefText3.Appearance = Appearance44
        Me.lblRefText3.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRefText3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRefText3.Location = New System.Drawing.Point(16, 449)
        Me.lblRefText3.Name = "lblRefText3"
        Me.lblRefText3.Size = New System.Drawing.Size(398, 12)
        Me.lblRefText3.TabIndex = 24
        Me.lblRefText3.Text = "Custom Field 3"
        UltraToolTipInfo10.ToolTipText = "Custom fields can be defined in the Agency Settings."
        UltraToolTipInfo10.ToolTipTitle = "Custom Field 1"
        Me.tipMain.SetUltraToolTip(Me.lblRefText3, UltraToolTipInfo10)
        Me.lblRefText3.Visible = False
        '
        'txtRefText2
        '
        Me.txtRefText2.Location = New System.Drawing.Point(17, 422)
        Me.txtRefText2.MaxLength = 100
        Me.txtRefText2.Name = "txtRefText2"
        Me.txtRefText2.RequiredField = True
        Me.txtRefText2.Size = New System.Drawing.Size(398, 21)
        Me.txtRefText2.TabIndex = 23
        UltraToolTipInfo8.ToolTipText = "Custom Fields can be defined in the Agency Settings."
        UltraToolTipInfo8.ToolTipTitle = "Custom Field 2"
        Me.tipMain.SetUltraToolTip(Me.txtRefText2, UltraToolTipInfo8)
        Me.txtRefText2.Visible = False
        '
        'txtRefText1
        '
        Me.txtRefText1.Location = New System.Drawing.Point(16, 383)
        Me.txtRefText1.MaxLength = 100
        Me.txtRefText1.Name = "txtRefText1"
        Me.txtRefText1.RequiredField = True
        Me.txtRefText1.Size = New System.Drawing.Size(398, 21)
        Me.txtRefText1.TabIndex = 21
        UltraToolTipInfo9.ToolTipText = "Custom Fields can be defined in the Agency Settings."
        UltraToolTipInfo9.ToolTipTitle = "Custom Field 1"
        Me.tipMain.SetUltraToolTip(Me.txtRefText1, UltraToolTipInfo9)
        Me.txtRefText1.Visible = False
        '
        'lblRefText2
        '
        Appearance41.TextVAlignAsString = "Middle"
        Me.lblRefText2.Appearance = Appearance41
        Me.lblRefText2.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRefText2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRefText2.Location = New System.Drawing.Point(17, 410)
        Me.lblRefText2.Name = "lblRefText2"
        Me.lblRefText2.Size = New System.Drawing.Size(398, 12)
        Me.lblRefText2.TabIndex = 22
        Me.lblRefText2.Text = "Custom Field 2"
        UltraToolTipInfo11.ToolTipText = "Custom fields can be defined in the Agency Settings."
        UltraToolTipInfo11.ToolTipTitle = "Custom Field 2"
        Me.tipMain.SetUltraToolTip(Me.lblRefText2, UltraToolTipInfo11)
        Me.lblRefText2.Visible = False
        '
        'lblRefText1
        '
        Appearance45.TextVAlignAsString = "Middle"
        Me.lblRefText1.Appearance = Appearance45
        Me.lblRefText1.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRefText1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRefText1.Location = New System.Drawing.Point(16, 371)
        Me.lblRefText1.Name = "lblRefText1"
        Me.lblRefText1.Size = New System.Drawing.Size(398, 12)
        Me.lblRefText1.TabIndex = 20
        Me.lblRefText1.Text = "Custom Field 1"
        UltraToolTipInfo13.ToolTipText = "Custom fields can be defined in the Agency Settings."
        UltraToolTipInfo13.ToolTipTitle = "Custom Field 1"
        Me.tipMain.SetUltraToolTip(Me.lblRefText1, UltraToolTipInfo13)
        Me.lblRefText1.Visible = False
        '
        'lblCustomFields
        '
        Appearance46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.lblCustomFields.Appearance = Appearance46
        Me.lblCustomFields.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCustomFields.Location = New System.Drawing.Point(11, 348)
        Me.lblCustomFields.Name = "lblCustomFields"
        Me.lblCustomFields.Size = New System.Drawing.Size(99, 17)
        Me.lblCustomFields.TabIndex = 18
        Me.lblCustomFields.Text = "Custom Fields"
        Me.lblCustomFields.Visible = False
        '
        'linCustomFields
        '
        Me.linCustomFields.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.linCustomFields.Location = New System.Drawing.Point(101, 355)
        Me.linCustomFields.Name = "linCustomFields"
        Me.linCustomFields.Size = New System.Drawing.Size(360, 1)
        Me.linCustomFields.TabIndex = 19
        Me.linCustomFields.Visible = False
        '
        'chkNoEmailDashboard
        '
        Me.chkNoEmailDashboard.BackColor = System.Drawing.Color.Transparent
        Me.chkNoEmailDashboard.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkNoEmailDashboard.Location = New System.Drawing.Point(17, 141)
        Me.chkNoEmailDashboard.Name = "chkNoEmailDashboard"
        Me.chkNoEmailDashboard.Size = New System.Drawing.Size(170, 20)
        Me.chkNoEmailDashboard.TabIndex = 8
        Me.chkNoEmailDashboard.Text = "Disable Email Dashboard"
        UltraToolTipInfo46.ToolTipText = "This option will prevent the nightly Dashboard from" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "being sent to this user.  The Email Dashboard must" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "also be enabled in the Agency settings."
        UltraToolTipInfo46.ToolTipTitle = "Disable Email Dashboard"
        Me.tipMain.SetUltraToolTip(Me.chkNoEmailDashboard, UltraToolTipInfo46)
        '
        'chkNoEmailNotices
        '
        Me.chkNoEmailNotices.BackColor = System.Drawing.Color.Transparent
        Me.chkNoEmailNotices.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkNoEmailNotices.Location = New System.Drawing.Point(17, 115)
        Me.chkNoEmailNotices.Name = "chkNoEmailNotices"
        Me.chkNoEmailNotices.Size = New System.Drawing.Size(170, 20)
        Me.chkNoEmailNotices.TabIndex = 7
        Me.chkNoEmailNotices.Text = "Disable Email Notices"
        UltraToolTipInfo45.ToolTipText = "This option will prevent the MinuteTraq system from" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sending email notifications to this user."
        UltraToolTipInfo45.ToolTipTitle = "Disable Email Notices"
        Me.tipMain.SetUltraToolTip(Me.chkNoEmailNotices, UltraToolTipInfo45)
        '
        'Label7
        '
        Appearance48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.Label7.Appearance = Appearance48
        Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(7, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "User Options"
        '
        'Label9
        '
        Me.Label9.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(79, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(380, 1)
        Me.Label9.TabIndex = 1
        '
        'lblRecipientInfo
        '
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.lblRecipientInfo.Appearance = Appearance3
        Me.lblRecipientInfo.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRecipientInfo.Location = New System.Drawing.Point(6, 176)
        Me.lblRecipientInfo.Name = "lblRecipientInfo"
        Me.lblRecipientInfo.Size = New System.Drawing.Size(110, 16)
        Me.lblRecipientInfo.TabIndex = 9
        Me.lblRecipientInfo.Text = "Recipient Tracking"
        '
        'chkSecurityAccountExpires
        '
        Me.chkSecurityAccountExpires.BackColor = System.Drawing.Color.Transparent
        Me.chkSecurityAccountExpires.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSecurityAccountExpires.Location = New System.Drawing.Point(17, 313)
        Me.chkSecurityAccountExpires.Name = "chkSecurityAccountExpires"
        Me.chkSecurityAccountExpires.Size = New System.Drawing.Size(134, 20)
        Me.chkSecurityAccountExpires.TabIndex = 16
        Me.chkSecurityAccountExpires.Text = "Disable Account On:"
        UltraToolTipInfo3.ToolTipText = "If this box is checked, this account will be Disable at the Time and Date shown."
        UltraToolTipInfo3.ToolTipTitle = "Disable on Date"
        Me.tipMain.SetUltraToolTip(Me.chkSecurityAccountExpires, UltraToolTipInfo3)
        '
        'txtSecurityExpires
        '
        Me.txtSecurityExpires.DateFormat = "M/d/yyyy h:mm tt"
        Me.txtSecurityExpires.Enabled = False
        Me.txtSecurityExpires.Location = New System.Drawing.Point(154, 312)
        Me.txtSecurityExpires.Name = "txtSecurityExpires"
        Me.txtSecurityExpires.RequiredField = True
        Me.txtSecurityExpires.Size = New System.Drawing.Size(140, 21)
        Me.txtSecurityExpires.TabIndex = 17
        UltraToolTipInfo4.ToolTipText = "Select the Date and Time at which this user's password will expire."
        UltraToolTipInfo4.ToolTipTitle = "Disable on Date"
        Me.tipMain.SetUltraToolTip(Me.txtSecurityExpires, UltraToolTipInfo4)
        '
        'chkSecurityUserMustChangePW
        '
        Me.chkSecurityUserMustChangePW.BackColor = System.Drawing.Color.Transparent
        Me.chkSecurityUserMustChangePW.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSecurityUserMustChangePW.Location = New System.Drawing.Point(17, 284)
        Me.chkSecurityUserMustChangePW.Name = "chkSecurityUserMustChangePW"
        Me.chkSecurityUserMustChangePW.Size = New System.Drawing.Size(348, 20)
        Me.chkSecurityUserMustChangePW.TabIndex = 15
        Me.chkSecurityUserMustChangePW.Text = "User Must Change Password at Next Login"
        UltraToolTipInfo5.ToolTipText = "If this box is checked, the user will be prompted to change the password the nex" &
    "t time he/she logs in."
        UltraToolTipInfo5.ToolTipTitle = "Change Password"
        Me.tipMain.SetUltraToolTip(Me.chkSecurityUserMustChangePW, UltraToolTipInfo5)
        '
        'lblSecurity
        '
        Appearance51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.lblSecurity.Appearance = Appearance51
        Me.lblSecurity.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSecurity.Location = New System.Drawing.Point(7, 261)
        Me.lblSecurity.Name = "lblSecurity"
        Me.lblSecurity.Size = New System.Drawing.Size(99, 17)
        Me.lblSecurity.TabIndex = 13
        Me.lblSecurity.Text = "Security Settings"
        '
        'Label8
        '
        Me.Label8.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(98, 184)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(360, 1)
        Me.Label8.TabIndex = 10
        '
        'linRecipientInfo
        '
        Me.linRecipientInfo.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.linRecipientInfo.Location = New System.Drawing.Point(97, 268)
        Me.linRecipientInfo.Name = "linRecipientInfo"
        Me.linRecipientInfo.Size = New System.Drawing.Size(360, 1)
        Me.linRecipientInfo.TabIndex = 14
        '
        'cboMeetingGroupID
        '
        Me.cboMeetingGroupID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.cboMeetingGroupID.Location = New System.Drawing.Point(137, 35)
        Me.cboMeetingGroupID.MaxLength = 50
        Me.cboMeetingGroupID.Name = "cboMeetingGroupID"
        Me.cboMeetingGroupID.NullText = "None"
        Me.cboMeetingGroupID.SelectedValue = Nothing
        Me.cboMeetingGroupID.Size = New System.Drawing.Size(242, 21)
        Me.cboMeetingGroupID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboMeetingGroupID.TabIndex = 3
        UltraToolTipInfo62.ToolTipText = "Default Meeting Group is used when determining which" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "meeting list and documents to display by default on forms search" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "screens, reports, options..."
        UltraToolTipInfo62.ToolTipTitle = "Default Meeting Group"
        Me.tipMain.SetUltraToolTip(Me.cboMeetingGroupID, UltraToolTipInfo62)
        '
        'lblMeetingGroupID
        '
        Me.lblMeetingGroupID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMeetingGroupID.Location = New System.Drawing.Point(17, 39)
        Me.lblMeetingGroupID.Name = "lblMeetingGroupID"
        Me.lblMeetingGroupID.Size = New System.Drawing.Size(120, 16)
        Me.lblMeetingGroupID.TabIndex = 2
        Me.lblMeetingGroupID.Text = "Default Meeting Group"
        UltraToolTipInfo32.ToolTipText = "Default Meeting Group is used when determining which" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "meeting list and documents to display by default on forms search" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "screens, reports, options..."
        UltraToolTipInfo32.ToolTipTitle = "Default Meeting Group"
        Me.tipMain.SetUltraToolTip(Me.lblMeetingGroupID, UltraToolTipInfo32)
        '
        'txtUserDelegate
        '
        Me.txtUserDelegate.Location = New System.Drawing.Point(77, 62)
        Me.txtUserDelegate.Name = "txtUserDelegate"
        Me.txtUserDelegate.Size = New System.Drawing.Size(302, 21)
        Me.txtUserDelegate.TabIndex = 5
        UltraToolTipInfo1.ToolTipText = resources.GetString("UltraToolTipInfo18.ToolTipText")
        UltraToolTipInfo1.ToolTipTitle = "Delegate Users"
        Me.tipMain.SetUltraToolTip(Me.txtUserDelegate, UltraToolTipInfo1)
        '
        'lblUserDelegate
        '
        Appearance2.TextVAlignAsString = "Middle"
        Me.lblUserDelegate.Appearance = Appearance2
        Me.lblUserDelegate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserDelegate.Location = New System.Drawing.Point(17, 66)
        Me.lblUserDelegate.Name = "lblUserDelegate"
        Me.lblUserDelegate.Size = New System.Drawing.Size(60, 16)
        Me.lblUserDelegate.TabIndex = 4
        Me.lblUserDelegate.Text = "Delegates:"
        UltraToolTipInfo18.ToolTipText = resources.GetString("UltraToolTipInfo19.ToolTipText")
        UltraToolTipInfo18.ToolTipTitle = "Delegate Users"
        Me.tipMain.SetUltraToolTip(Me.lblUserDelegate, UltraToolTipInfo18)
        '
        'chkRecipientAutoUpdate
        '
        Me.chkRecipientAutoUpdate.BackColor = System.Drawing.Color.Transparent
        Me.chkRecipientAutoUpdate.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRecipientAutoUpdate.Location = New System.Drawing.Point(17, 198)
        Me.chkRecipientAutoUpdate.Name = "chkRecipientAutoUpdate"
        Me.chkRecipientAutoUpdate.Size = New System.Drawing.Size(188, 20)
        Me.chkRecipientAutoUpdate.TabIndex = 11
        Me.chkRecipientAutoUpdate.TabStop = False
        Me.chkRecipientAutoUpdate.Text = "Update Recipient Automatically"
        UltraToolTipInfo19.ToolTipText = resources.GetString("UltraToolTipInfo20.ToolTipText")
        UltraToolTipInfo19.ToolTipTitle = "Update Recipient Automatically"
        Me.tipMain.SetUltraToolTip(Me.chkRecipientAutoUpdate, UltraToolTipInfo19)
        '
        'lnkEditRecipient
        '
        Me.lnkEditRecipient.BackColor = System.Drawing.Color.Transparent
        Me.lnkEditRecipient.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkEditRecipient.Image = CType(resources.GetObject("lnkEditRecipient.Image"), System.Drawing.Image)
        Me.lnkEditRecipient.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkEditRecipient.LinkArea = New System.Windows.Forms.LinkArea(8, 17)
        Me.lnkEditRecipient.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkEditRecipient.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkEditRecipient.Location = New System.Drawing.Point(16, 225)
        Me.lnkEditRecipient.Name = "lnkEditRecipient"
        Me.lnkEditRecipient.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lnkEditRecipient.Size = New System.Drawing.Size(100, 16)
        Me.lnkEditRecipient.TabIndex = 12
        Me.lnkEditRecipient.TabStop = True
        Me.lnkEditRecipient.Text = "        Edit Recipient"
        Me.lnkEditRecipient.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        UltraToolTipInfo20.ToolTipText = "Click to view or edit the Recipient record that is linked" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to this user."
        UltraToolTipInfo20.ToolTipTitle = "Edit Recipient"
        Me.tipMain.SetUltraToolTip(Me.lnkEditRecipient, UltraToolTipInfo20)
        Me.lnkEditRecipient.UseCompatibleTextRendering = True
        '
        'chkNoApprovals
        '
        Me.chkNoApprovals.BackColor = System.Drawing.Color.Transparent
        Me.chkNoApprovals.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkNoApprovals.Location = New System.Drawing.Point(17, 89)
        Me.chkNoApprovals.Name = "chkNoApprovals"
        Me.chkNoApprovals.Size = New System.Drawing.Size(348, 20)
        Me.chkNoApprovals.TabIndex = 6
        Me.chkNoApprovals.Text = "No Approvals - This user does not participate in Review process."
        UltraToolTipInfo22.ToolTipText = resources.GetString("UltraToolTipInfo22.ToolTipText")
        UltraToolTipInfo22.ToolTipTitle = "No Approvals"
        Me.tipMain.SetUltraToolTip(Me.chkNoApprovals, UltraToolTipInfo22)
        '
        'lblUserName
        '
        Appearance33.FontData.BoldAsString = "True"
        Me.lblUserName.Appearance = Appearance33
        Me.lblUserName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserName.Location = New System.Drawing.Point(12, 12)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(80, 16)
        Me.lblUserName.TabIndex = 0
        Me.lblUserName.Text = "Full Name"
        UltraToolTipInfo28.ToolTipText = resources.GetString("UltraToolTipInfo29.ToolTipText")
        UltraToolTipInfo28.ToolTipTitle = "Full Name"
        Me.tipMain.SetUltraToolTip(Me.lblUserName, UltraToolTipInfo28)
        '
        'cmdOK
        '
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Location = New System.Drawing.Point(8, 16)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 100
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(8, 44)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 101
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdNext
        '
        Me.cmdNext.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdNext.Location = New System.Drawing.Point(8, 72)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(92, 23)
        Me.cmdNext.TabIndex = 102
        Me.cmdNext.Text = "Next"
        Me.cmdNext.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkInactive
        '
        Me.chkInactive.BackColor = System.Drawing.Color.Transparent
        Me.chkInactive.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkInactive.Location = New System.Drawing.Point(12, 144)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Size = New System.Drawing.Size(84, 20)
        Me.chkInactive.TabIndex = 19
        Me.chkInactive.TabStop = False
        Me.chkInactive.Text = "Inactive"
        UltraToolTipInfo15.ToolTipText = "Inactive users can not sign-in to the software as well as" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "they are not available for selection on dropdowns and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "fields."
        UltraToolTipInfo15.ToolTipTitle = "Inactive"
        Me.tipMain.SetUltraToolTip(Me.chkInactive, UltraToolTipInfo15)
        '
        'lblFormTitle
        '
        Appearance34.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(100, Byte), Integer))
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(236, Byte), Integer))
        Appearance34.TextVAlignAsString = "Middle"
        Me.lblFormTitle.Appearance = Appearance34
        Me.lblFormTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblFormTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.Size = New System.Drawing.Size(1899, 20)
        Me.lblFormTitle.TabIndex = 0
        Me.lblFormTitle.Text = " Edit User Account"
        '
        'txtUserName
        '
        Me.txtUserName.CharacterCasing = MinuteTraq.GarnoDor.Controls.CharacterCasing.Proper
        Me.txtUserName.InvalidCharacters = ",;:"
        Me.txtUserName.Location = New System.Drawing.Point(92, 8)
        Me.txtUserName.MaxLength = 50
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.RequiredField = True
        Me.txtUserName.Size = New System.Drawing.Size(288, 21)
        Me.txtUserName.TabIndex = 1
        UltraToolTipInfo40.ToolTipText = resources.GetString("UltraToolTipInfo28.ToolTipText")
        UltraToolTipInfo40.ToolTipTitle = "Full Name"
        Me.tipMain.SetUltraToolTip(Me.txtUserName, UltraToolTipInfo40)
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(32, 236)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(44, 23)
        Me.cmdClose.TabIndex = 103
        Me.cmdClose.Text = "Close"
        Me.cmdClose.Visible = False
        '
        'tbForm
        '
        Me.tbForm.DesignerFlags = 0
        Me.tbForm.DockWithinContainer = Me
        Me.tbForm.DockWithinContainerBaseType = GetType(GarnoDor.Controls.Form)
        Me.tbForm.ShowFullMenusDelay = 500
        UltraToolbar18.DockedColumn = 0
        UltraToolbar18.DockedRow = 0
        UltraToolbar18.IsMainMenuBar = True
        UltraToolbar18.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool18})
        UltraToolbar18.Text = "Main Menu"
        UltraToolbar19.DockedColumn = 0
        UltraToolbar19.DockedRow = 1
        UltraToolbar19.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool7})
        UltraToolbar19.Text = "Standard"
        Me.tbForm.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar18, UltraToolbar19})
        PopupMenuTool19.SharedPropsInternal.Caption = "File"
        ButtonTool12.InstanceProps.IsFirstInGroup = True
        PopupMenuTool19.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool12})
        Appearance54.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        ButtonTool15.SharedPropsInternal.AppearancesSmall.Appearance = Appearance54
        ButtonTool15.SharedPropsInternal.Caption = "Save User Account"
        ButtonTool15.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        PopupMenuTool20.SharedPropsInternal.Caption = "Picture"
        PopupMenuTool20.SharedPropsInternal.Category = "Picture Box"
        PopupMenuTool20.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool18, ButtonTool19})
        Appearance55.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        ButtonTool16.SharedPropsInternal.AppearancesSmall.Appearance = Appearance55
        ButtonTool16.SharedPropsInternal.Caption = "Remove Picture"
        ButtonTool16.SharedPropsInternal.Category = "Picture Box"
        ButtonTool17.SharedPropsInternal.Caption = "Select..."
        ButtonTool17.SharedPropsInternal.Category = "Picture Box"
        ButtonTool14.SharedPropsInternal.Caption = "Remove Signature"
        ButtonTool14.SharedPropsInternal.Category = "Signature"
        ButtonTool13.SharedPropsInternal.Caption = "Select..."
        ButtonTool13.SharedPropsInternal.Category = "Signature"
        PopupMenuTool21.SharedPropsInternal.Caption = "Signature"
        PopupMenuTool21.SharedPropsInternal.Category = "Signature"
        PopupMenuTool21.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool23, ButtonTool22})
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool19, ButtonTool15, PopupMenuTool20, ButtonTool16, ButtonTool17, ButtonTool14, ButtonTool13, PopupMenuTool21})
        '
        'frmUserAccount_Fill_Panel
        '
        Me.frmUserAccount_Fill_Panel.AutoScroll = True
        Me.frmUserAccount_Fill_Panel.AutoScrollMargin = New System.Drawing.Size(0, 8)
        Me.frmUserAccount_Fill_Panel.BackgroundImage = CType(resources.GetObject("frmUserAccount_Fill_Panel.BackgroundImage"), System.Drawing.Image)
        Me.frmUserAccount_Fill_Panel.Controls.Add(Me.tabMain)
        Me.frmUserAccount_Fill_Panel.Controls.Add(Me.pnlTop)
        Me.frmUserAccount_Fill_Panel.Controls.Add(Me.Panel2)
        Me.frmUserAccount_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmUserAccount_Fill_Panel.Controls.Add(Me.lblFormTitle)
        Me.frmUserAccount_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmUserAccount_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmUserAccount_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmUserAccount_Fill_Panel.Name = "frmUserAccount_Fill_Panel"
        Me.frmUserAccount_Fill_Panel.Size = New System.Drawing.Size(1899, 1013)
        Me.frmUserAccount_Fill_Panel.TabIndex = 0
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.pgeOther)
        Me.tabMain.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.tabMain.Controls.Add(Me.pgePermissions)
        Me.tabMain.Controls.Add(Me.pgeGeneral)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Location = New System.Drawing.Point(0, 56)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.tabMain.Size = New System.Drawing.Size(1791, 932)
        Me.tabMain.TabIndex = 2
        UltraTab1.Key = "tabGeneral"
        UltraTab1.TabPage = Me.pgeGeneral
        UltraTab1.Text = "General"
        UltraTab2.Key = "tabPermissions"
        UltraTab2.TabPage = Me.pgePermissions
        UltraTab2.Text = "Permissions"
        UltraTab3.TabPage = Me.pgeOther
        UltraTab3.Text = "Other Settings"
        UltraTab3.ToolTipText = "Other Settings & Defaults"
        Me.tabMain.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(1787, 906)
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.chkAutoFill)
        Me.pnlTop.Controls.Add(Me.txtUserName)
        Me.pnlTop.Controls.Add(Me.lblUserName)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 20)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1791, 36)
        Me.pnlTop.TabIndex = 1
        '
        'chkAutoFill
        '
        Me.chkAutoFill.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoFill.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkAutoFill.Checked = True
        Me.chkAutoFill.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoFill.Location = New System.Drawing.Point(401, 10)
        Me.chkAutoFill.Name = "chkAutoFill"
        Me.chkAutoFill.Size = New System.Drawing.Size(133, 20)
        Me.chkAutoFill.TabIndex = 19
        Me.chkAutoFill.TabStop = False
        Me.chkAutoFill.Text = "Auto-Fill Fields"
        UltraToolTipInfo25.ToolTipText = "If this is checked, then the First Name, Middle Name, Last Name, Login, and Emai" &
    "l will be filled in from the Full Name."
        UltraToolTipInfo25.ToolTipTitle = "Disabled"
        Me.tipMain.SetUltraToolTip(Me.chkAutoFill, UltraToolTipInfo25)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.chkSecurityLock)
        Me.Panel2.Controls.Add(Me.cmdOK)
        Me.Panel2.Controls.Add(Me.cmdCancel)
        Me.Panel2.Controls.Add(Me.cmdNext)
        Me.Panel2.Controls.Add(Me.chkDisabled)
        Me.Panel2.Controls.Add(Me.chkInactive)
        Me.Panel2.Controls.Add(Me.cmdClose)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(1791, 20)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(108, 968)
        Me.Panel2.TabIndex = 3
        '
        'chkSecurityLock
        '
        Me.chkSecurityLock.BackColor = System.Drawing.Color.Transparent
        Me.chkSecurityLock.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSecurityLock.Location = New System.Drawing.Point(12, 170)
        Me.chkSecurityLock.Name = "chkSecurityLock"
        Me.chkSecurityLock.Size = New System.Drawing.Size(93, 20)
        Me.chkSecurityLock.TabIndex = 104
        Me.chkSecurityLock.TabStop = False
        Me.chkSecurityLock.Text = "Security Lock"
        UltraToolTipInfo39.ToolTipText = "This user has been locked out by the security system." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To unlock the user account, uncheck this box."
        UltraToolTipInfo39.ToolTipTitle = "Security Lock"
        Me.tipMain.SetUltraToolTip(Me.chkSecurityLock, UltraToolTipInfo39)
        Me.chkSecurityLock.Visible = False
        '
        'chkDisabled
        '
        Me.chkDisabled.BackColor = System.Drawing.Color.Transparent
        Me.chkDisabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDisabled.Location = New System.Drawing.Point(12, 116)
        Me.chkDisabled.Name = "chkDisabled"
        Me.chkDisabled.Size = New System.Drawing.Size(84, 20)
        Me.chkDisabled.TabIndex = 18
        Me.chkDisabled.TabStop = False
        Me.chkDisabled.Text = "Disabled"
        UltraToolTipInfo14.ToolTipText = "User accounts that are disabled can no longer log in" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to the software.  A user can remain ""Active"" but be denied" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "login access which would still allow the user" &
    " to show up on" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dropdown fields."
        UltraToolTipInfo14.ToolTipTitle = "Disabled"
        Me.tipMain.SetUltraToolTip(Me.chkDisabled, UltraToolTipInfo14)
        '
        'lblReadOnly
        '
        Appearance57.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance57.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        Appearance57.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblReadOnly.Appearance = Appearance57
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 988)
        Me.lblReadOnly.Name = "lblReadOnly"
        Me.lblReadOnly.Padding = New System.Drawing.Size(8, 0)
        Me.lblReadOnly.Size = New System.Drawing.Size(1899, 25)
        Me.lblReadOnly.TabIndex = 106
        Me.lblReadOnly.Text = "Your user account has read-only access."
        Me.lblReadOnly.Visible = False
        '
        '_frmUserAccount_Toolbars_Dock_Area_Left
        '
        Me._frmUserAccount_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmUserAccount_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmUserAccount_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmUserAccount_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmUserAccount_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmUserAccount_Toolbars_Dock_Area_Left.Name = "_frmUserAccount_Toolbars_Dock_Area_Left"
        Me._frmUserAccount_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 1013)
        Me._frmUserAccount_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmUserAccount_Toolbars_Dock_Area_Right
        '
        Me._frmUserAccount_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmUserAccount_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmUserAccount_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmUserAccount_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmUserAccount_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(1899, 48)
        Me._frmUserAccount_Toolbars_Dock_Area_Right.Name = "_frmUserAccount_Toolbars_Dock_Area_Right"
        Me._frmUserAccount_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 1013)
        Me._frmUserAccount_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmUserAccount_Toolbars_Dock_Area_Top
        '
        Me._frmUserAccount_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmUserAccount_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmUserAccount_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmUserAccount_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmUserAccount_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmUserAccount_Toolbars_Dock_Area_Top.Name = "_frmUserAccount_Toolbars_Dock_Area_Top"
        Me._frmUserAccount_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(1899, 48)
        Me._frmUserAccount_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmUserAccount_Toolbars_Dock_Area_Bottom
        '
        Me._frmUserAccount_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmUserAccount_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmUserAccount_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmUserAccount_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmUserAccount_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 1061)
        Me._frmUserAccount_Toolbars_Dock_Area_Bottom.Name = "_frmUserAccount_Toolbars_Dock_Area_Bottom"
        Me._frmUserAccount_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(1899, 0)
        Me._frmUserAccount_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'tipMain
        '
        Me.tipMain.AutoPopDelay = 10000
        Me.tipMain.ContainingControl = Me
        Me.tipMain.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        '
        'ComboTextBox1
        '
        Me.ComboTextBox1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.ComboTextBox1.Location = New System.Drawing.Point(132, 28)
        Me.ComboTextBox1.MaxLength = 50
        Me.ComboTextBox1.Name = "ComboTextBox1"
        Me.ComboTextBox1.RequiredField = True
        Me.ComboTextBox1.SelectedValue = Nothing
        Me.ComboTextBox1.Size = New System.Drawing.Size(228, 21)
        Me.ComboTextBox1.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.ComboTextBox1.TabIndex = 1
        UltraToolTipInfo78.ToolTipText = "Default Meeting Group is used when determining which" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "meeting list and documents to display by default on forms search" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "screens, reports, options..."
        UltraToolTipInfo78.ToolTipTitle = "Default Meeting Group"
        Me.tipMain.SetUltraToolTip(Me.ComboTextBox1, UltraToolTipInfo78)
        '
        'Label5
        '
        Me.Label5.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(12, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Default Meeting Group"
        UltraToolTipInfo64.ToolTipText = "Default Meeting Group is used when determining which" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "meeting list and documents to display by default on forms search" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "screens, reports, options..."
        UltraToolTipInfo64.ToolTipTitle = "Default Meeting Group"
        Me.tipMain.SetUltraToolTip(Me.Label5, UltraToolTipInfo64)
        '
        'CsvBox1
        '
        Me.CsvBox1.Location = New System.Drawing.Point(72, 100)
        Me.CsvBox1.Name = "CsvBox1"
        Me.CsvBox1.Size = New System.Drawing.Size(288, 21)
        Me.CsvBox1.TabIndex = 4
        UltraToolTipInfo63.ToolTipText = resources.GetString("UltraToolTipInfo40.ToolTipText")
        UltraToolTipInfo63.ToolTipTitle = "Delegate Users"
        Me.tipMain.SetUltraToolTip(Me.CsvBox1, UltraToolTipInfo63)
        '
        'Label6
        '
        Appearance58.TextVAlignAsString = "Middle"
        Me.Label6.Appearance = Appearance58
        Me.Label6.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(12, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 16)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Delegates:"
        UltraToolTipInfo65.ToolTipText = resources.GetString("UltraToolTipInfo41.ToolTipText")
        UltraToolTipInfo65.ToolTipTitle = "Delegate Users"
        Me.tipMain.SetUltraToolTip(Me.Label6, UltraToolTipInfo65)
        '
        'LinkLabel1
        '
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel1.Image = CType(resources.GetObject("LinkLabel1.Image"), System.Drawing.Image)
        Me.LinkLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel1.LinkArea = New System.Windows.Forms.LinkArea(8, 17)
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel1.Location = New System.Drawing.Point(16, 220)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LinkLabel1.Size = New System.Drawing.Size(100, 16)
        Me.LinkLabel1.TabIndex = 8
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "        Edit Recipient"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        UltraToolTipInfo23.ToolTipText = "Click to view or edit the Recipient record that is linked" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to this user."
        UltraToolTipInfo23.ToolTipTitle = "Edit Recipient"
        Me.tipMain.SetUltraToolTip(Me.LinkLabel1, UltraToolTipInfo23)
        Me.LinkLabel1.UseCompatibleTextRendering = True
        '
        'Label3
        '
        Appearance2223.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.Label3.Appearance = Appearance2223
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(6, 167)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Recipient Tracking"
        '
        'Label4
        '
        Me.Label4.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(98, 175)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(360, 1)
        Me.Label4.TabIndex = 6
        '
        'frmUserAccount
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScrollMargin = New System.Drawing.Size(0, 8)
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(1899, 1061)
        Me.Controls.Add(Me.frmUserAccount_Fill_Panel)
        Me.Controls.Add(Me._frmUserAccount_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmUserAccount_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmUserAccount_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmUserAccount_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmUserAccount"
        Me.Text = "User Account"
        Me.pgeGeneral.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.txtPasswordConfirm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSalutation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMiddleName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgePermissions.ResumeLayout(False)
        CType(Me.gridUserDepartment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.chkClerkBoardsAndCommissions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkClerk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkClerkLetterFactory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkClerkAgenda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMediaManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSponsor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkClerkMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAdmin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeOther.ResumeLayout(False)
        Me.pgeOther.PerformLayout()
        CType(Me.txtRefText5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefText4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefText3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefText2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefText1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNoEmailDashboard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNoEmailNotices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSecurityAccountExpires, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSecurityExpires, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSecurityUserMustChangePW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMeetingGroupID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserDelegate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRecipientAutoUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNoApprovals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInactive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmUserAccount_Fill_Panel.ResumeLayout(False)
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.chkAutoFill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.chkSecurityLock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDisabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboTextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CsvBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents chkNoEmailDashboard As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkNoEmailNotices As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Label7 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents Label9 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdNext As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkInactive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSecurityLock As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
