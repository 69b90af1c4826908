Partial Class frmLetters
    Inherits GarnoDor.Controls.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Letter", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LetterID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LetterTypeID")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinutesID")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RecipientID", -1, 435230610, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Addressee")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Company")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Address1")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Address2")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("City")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("State")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Zip")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Email")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SignOff")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SendMail")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SendEmail")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SentMail")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SentEMail")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LetterLetterItem")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Document", 0)
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MailStatus", 1)
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Selected", 2)
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EmailStatus", 3)
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(435230610)
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLetters))
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("LetterItem", -1)
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LetterID")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ItemNum")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionID")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LegalNoticeID")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Status", 0, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Title", 1)
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Resolution", 2)
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueList2 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7192360)
        Dim ValueList3 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7204469)
        Dim ValueList4 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7205704)
        Dim ValueList5 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(137002297)
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim GridBagConstraint1 As Infragistics.Win.Layout.GridBagConstraint = New Infragistics.Win.Layout.GridBagConstraint()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim GridBagConstraint2 As Infragistics.Win.Layout.GridBagConstraint = New Infragistics.Win.Layout.GridBagConstraint()
        Dim GridBagConstraint3 As Infragistics.Win.Layout.GridBagConstraint = New Infragistics.Win.Layout.GridBagConstraint()
        Dim GridBagConstraint4 As Infragistics.Win.Layout.GridBagConstraint = New Infragistics.Win.Layout.GridBagConstraint()
        Dim GridBagConstraint5 As Infragistics.Win.Layout.GridBagConstraint = New Infragistics.Win.Layout.GridBagConstraint()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim GridBagConstraint6 As Infragistics.Win.Layout.GridBagConstraint = New Infragistics.Win.Layout.GridBagConstraint()
        Dim GridBagConstraint7 As Infragistics.Win.Layout.GridBagConstraint = New Infragistics.Win.Layout.GridBagConstraint()
        Dim GridBagConstraint8 As Infragistics.Win.Layout.GridBagConstraint = New Infragistics.Win.Layout.GridBagConstraint()
        Dim GridBagConstraint9 As Infragistics.Win.Layout.GridBagConstraint = New Infragistics.Win.Layout.GridBagConstraint()
        Dim GridBagConstraint10 As Infragistics.Win.Layout.GridBagConstraint = New Infragistics.Win.Layout.GridBagConstraint()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim GridBagConstraint11 As Infragistics.Win.Layout.GridBagConstraint = New Infragistics.Win.Layout.GridBagConstraint()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim GridBagConstraint12 As Infragistics.Win.Layout.GridBagConstraint = New Infragistics.Win.Layout.GridBagConstraint()
        Dim GridBagConstraint13 As Infragistics.Win.Layout.GridBagConstraint = New Infragistics.Win.Layout.GridBagConstraint()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Missing", -1)
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RecipientID", -1, 435230610)
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionID")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LegalNoticeID")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Source")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Add", 0, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description", 1)
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueList6 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(435230610)
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Override1 As Infragistics.Win.UltraWinTree.Override = New Infragistics.Win.UltraWinTree.Override()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("LettersMenu")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("View")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("LetterTree")
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("LettersTools")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterSaveClose")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterStart")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterNextItem")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterPreviousItem")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterMissing")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterFactory")
        Dim PopupMenuTool9 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("LetterActions")
        Dim UltraToolbar3 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Standard")
        Dim ButtonTool39 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim ButtonTool41 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrint")
        Dim ButtonTool40 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrintPreview")
        Dim PopupMenuTool5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrintPreview")
        Dim ButtonTool37 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrint")
        Dim ButtonTool38 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool66 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterSaveClose")
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool67 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrintPreview")
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool68 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrint")
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool70 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterSettings")
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("LetterTree")
        Dim ButtonTool107 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionRecipientAdd")
        Dim ButtonTool108 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterItemDelete")
        Dim ButtonTool185 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterDelete")
        Dim ButtonTool71 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterDelete")
        Dim PopupMenuTool10 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("LetterActions")
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool60 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterSaveBackup")
        Dim ButtonTool73 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterOpenBackup")
        Dim ButtonTool61 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterDeleteFiles")
        Dim ButtonTool58 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterReset")
        Dim ButtonTool54 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterSettings")
        Dim ButtonTool65 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterNextItem")
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool64 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterPreviousItem")
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool63 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterSaveBackup")
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool62 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterStart")
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool6 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("View")
        Dim ButtonTool43 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterRefresh")
        Dim ButtonTool59 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterRefresh")
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool72 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterOpenBackup")
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool110 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterItemDelete")
        Dim ButtonTool106 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionRecipientAdd")
        Dim ButtonTool69 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterFactory")
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool56 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterMissing")
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool57 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterDeleteFiles")
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool55 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LetterReset")
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.pgeFactory = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridLetters = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.dsMain = New M2Common.DB()
        Me.pnlFactoryCommands = New System.Windows.Forms.Panel()
        Me.grpSelect = New System.Windows.Forms.GroupBox()
        Me.lnkSelectNone = New System.Windows.Forms.LinkLabel()
        Me.lnkSelectToBeEmailed = New System.Windows.Forms.LinkLabel()
        Me.lnkSelectToBePrinted = New System.Windows.Forms.LinkLabel()
        Me.lnkSelectAll = New System.Windows.Forms.LinkLabel()
        Me.cmdFactoryGenerate = New Infragistics.Win.Misc.UltraButton()
        Me.cmdFactorySend = New Infragistics.Win.Misc.UltraButton()
        Me.cmdFactoryPrint = New Infragistics.Win.Misc.UltraButton()
        Me.cmdFactoryView = New Infragistics.Win.Misc.UltraButton()
        Me.pgeStart = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdStartFactory = New Infragistics.Win.Misc.UltraButton()
        Me.cmdStartCreate = New Infragistics.Win.Misc.UltraButton()
        Me.lblUpdated = New Infragistics.Win.Misc.UltraLabel()
        Me.pgeResolution = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lstResolutionRecipients = New System.Windows.Forms.ListView()
        Me.imlTree = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lblResolutionAddRecipient = New GarnoDor.Controls.Label()
        Me.txtResolutionAddRecipient = New GarnoDor.Controls.TextBox()
        Me.cmdResolutionAddRecipient = New Infragistics.Win.Misc.UltraButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.cmdResolutionDeleteRecipients = New Infragistics.Win.Misc.UltraButton()
        Me.cmdResolutionSelectRecipients = New Infragistics.Win.Misc.UltraButton()
        Me.pnlResolutionInfo = New System.Windows.Forms.Panel()
        Me.txtResolutionStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.txtResolutionInitiator = New Infragistics.Win.Misc.UltraLabel()
        Me.txtResolutionVoteResult = New Infragistics.Win.Misc.UltraLabel()
        Me.txtResolutionCategory = New Infragistics.Win.Misc.UltraLabel()
        Me.lblResolutionVoteResult = New Infragistics.Win.Misc.UltraLabel()
        Me.lblResolutionDepartment = New Infragistics.Win.Misc.UltraLabel()
        Me.lblResolutionCategory = New Infragistics.Win.Misc.UltraLabel()
        Me.txtResolutionDepartment = New Infragistics.Win.Misc.UltraLabel()
        Me.pgeLegalNotice = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lstLegalNoticeRecipients = New System.Windows.Forms.ListView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblLegalNoticeAddRecipient = New GarnoDor.Controls.Label()
        Me.txtLegalNoticeAddRecipient = New GarnoDor.Controls.TextBox()
        Me.cmdLegalNoticeAddRecipient = New Infragistics.Win.Misc.UltraButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdLegalNoticeDeleteRecipients = New Infragistics.Win.Misc.UltraButton()
        Me.cmdLegalNoticeSelectRecipients = New Infragistics.Win.Misc.UltraButton()
        Me.pnlLegalNoticeInfo = New System.Windows.Forms.Panel()
        Me.lblLegalNoticeStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.txtLegalNoticeStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.txtLegalNoticePublish = New Infragistics.Win.Misc.UltraLabel()
        Me.txtLegalNoticeOriginResolution = New Infragistics.Win.Misc.UltraLabel()
        Me.lblLegalNoticePublish = New Infragistics.Win.Misc.UltraLabel()
        Me.lblLegalNoticeOriginResolution = New Infragistics.Win.Misc.UltraLabel()
        Me.pgeLetter = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridLetterItem = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblSentDetails = New Infragistics.Win.Misc.UltraLabel()
        Me.pnlLetterInfo = New System.Windows.Forms.Panel()
        Me.chkSignOff = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblCompany = New GarnoDor.Controls.Label()
        Me.txtCompany = New GarnoDor.Controls.TextBox()
        Me.txtZip = New GarnoDor.Controls.TextBox()
        Me.txtState = New GarnoDor.Controls.TextBox()
        Me.lblAdressee = New GarnoDor.Controls.Label()
        Me.txtCity = New GarnoDor.Controls.TextBox()
        Me.txtAddress2 = New GarnoDor.Controls.TextBox()
        Me.txtAddress1 = New GarnoDor.Controls.TextBox()
        Me.txtEmail = New GarnoDor.Controls.TextBox()
        Me.chkSendEmail = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSendMail = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtAddressee = New GarnoDor.Controls.TextBox()
        Me.lblMeetingCancelledAlert = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDetailError = New Infragistics.Win.Misc.UltraLabel()
        Me.pnlDetailsHeading = New System.Windows.Forms.Panel()
        Me.lblDetailsTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDetailsSubject = New Infragistics.Win.Misc.UltraLabel()
        Me.pnlDetailsTile = New System.Windows.Forms.Panel()
        Me.pbDetailsTile = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.pgeMissing = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridMissing = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.dtMissing = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.cmdCreateAllLetters = New Infragistics.Win.Misc.UltraButton()
        Me.treeMain = New Infragistics.Win.UltraWinTree.UltraTree()
        Me.tbForm = New GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.frmLetters_Fill_Panel = New System.Windows.Forms.Panel()
        Me.pnlDetails = New System.Windows.Forms.Panel()
        Me.tabDetails = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.pgeShared = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.splitTree = New System.Windows.Forms.Splitter()
        Me.pnlNavigator = New System.Windows.Forms.Panel()
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.lblHeading = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdNextMeeting = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPreviousMeeting = New Infragistics.Win.Misc.UltraButton()
        Me._frmLetters_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmLetters_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmLetters_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmLetters_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.layoutLetterInfo = New Infragistics.Win.Misc.UltraGridBagLayoutManager(Me.components)
        Me.dsMissing = New System.Data.DataSet()
        Me.pgeFactory.SuspendLayout()
        CType(Me.gridLetters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFactoryCommands.SuspendLayout()
        Me.grpSelect.SuspendLayout()
        Me.pgeStart.SuspendLayout()
        Me.pgeResolution.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.txtResolutionAddRecipient, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.pnlResolutionInfo.SuspendLayout()
        Me.pgeLegalNotice.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.txtLegalNoticeAddRecipient, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.pnlLegalNoticeInfo.SuspendLayout()
        Me.pgeLetter.SuspendLayout()
        CType(Me.gridLetterItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnlLetterInfo.SuspendLayout()
        CType(Me.chkSignOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSendEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSendMail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddressee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDetailsHeading.SuspendLayout()
        Me.pnlDetailsTile.SuspendLayout()
        Me.pgeMissing.SuspendLayout()
        CType(Me.gridMissing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtMissing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.treeMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmLetters_Fill_Panel.SuspendLayout()
        Me.pnlDetails.SuspendLayout()
        CType(Me.tabDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDetails.SuspendLayout()
        Me.pgeShared.SuspendLayout()
        Me.pnlNavigator.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        CType(Me.layoutLetterInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsMissing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pgeFactory
        '
        Me.pgeFactory.Controls.Add(Me.gridLetters)
        Me.pgeFactory.Controls.Add(Me.pnlFactoryCommands)
        Me.pgeFactory.Controls.Add(Me.lblMeetingCancelledAlert)
        Me.pgeFactory.Controls.Add(Me.lblDetailError)
        Me.pgeFactory.Controls.Add(Me.pnlDetailsHeading)
        Me.pgeFactory.Location = New System.Drawing.Point(4, 4)
        Me.pgeFactory.Name = "pgeFactory"
        Me.pgeFactory.Size = New System.Drawing.Size(565, 487)
        '
        'gridLetters
        '
        Me.gridLetters.DataSource = Me.dsMain.Letter
        Appearance1.BackColor = System.Drawing.Color.White
        Me.gridLetters.DisplayLayout.Appearance = Appearance1
        Me.gridLetters.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.AddButtonCaption = "Department"
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn1.Width = 78
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Hidden = True
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn3.Header.VisiblePosition = 3
        UltraGridColumn3.Hidden = True
        UltraGridColumn3.Width = 82
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn4.Header.Caption = "Recipient"
        UltraGridColumn4.Header.VisiblePosition = 4
        UltraGridColumn4.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn4.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn4.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(180, 0)
        UltraGridColumn4.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn4.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn4.Width = 84
        UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn5.Header.VisiblePosition = 5
        UltraGridColumn5.Hidden = True
        UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn6.Header.VisiblePosition = 6
        UltraGridColumn7.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn7.Header.VisiblePosition = 8
        UltraGridColumn7.Hidden = True
        UltraGridColumn8.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn8.Header.VisiblePosition = 10
        UltraGridColumn8.Hidden = True
        UltraGridColumn9.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn9.Header.VisiblePosition = 14
        UltraGridColumn9.Hidden = True
        UltraGridColumn10.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn10.Header.VisiblePosition = 17
        UltraGridColumn10.Hidden = True
        UltraGridColumn11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn11.Header.VisiblePosition = 19
        UltraGridColumn11.Hidden = True
        UltraGridColumn12.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn12.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn12.Header.VisiblePosition = 18
        UltraGridColumn12.Hidden = True
        UltraGridColumn12.RowLayoutColumnInfo.OriginX = 8
        UltraGridColumn12.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn12.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(110, 0)
        UltraGridColumn12.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn12.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn12.Width = 131
        UltraGridColumn13.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn13.Header.VisiblePosition = 11
        UltraGridColumn13.Hidden = True
        UltraGridColumn14.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn14.Header.VisiblePosition = 12
        UltraGridColumn15.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn15.Header.VisiblePosition = CWeightLetterSummary
        UltraGridColumn16.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn16.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn16.Header.VisiblePosition = 7
        UltraGridColumn16.Hidden = True
        UltraGridColumn16.Width = 66
        UltraGridColumn17.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn17.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn17.Header.VisiblePosition = 9
        UltraGridColumn17.Hidden = True
        UltraGridColumn17.Width = 80
        UltraGridColumn18.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn18.Header.VisiblePosition = 21
        UltraGridColumn19.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn19.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn19.Header.VisiblePosition = 13
        UltraGridColumn19.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn19.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn19.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(110, 0)
        UltraGridColumn19.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn19.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn19.Width = 79
        UltraGridColumn20.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn20.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn20.Header.Caption = "Mail"
        UltraGridColumn20.Header.VisiblePosition = 16
        UltraGridColumn20.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn20.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn20.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(110, 0)
        UltraGridColumn20.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn20.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn20.Width = 101
        UltraGridColumn21.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn21.DataType = GetType(Boolean)
        UltraGridColumn21.Header.Caption = ""
        UltraGridColumn21.Header.VisiblePosition = 2
        UltraGridColumn21.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn21.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn21.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(22, 0)
        UltraGridColumn21.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn21.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn22.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn22.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn22.Header.Caption = "Email"
        UltraGridColumn22.Header.VisiblePosition = 20
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22})
        UltraGridBand1.Header.Caption = ""
        UltraGridBand1.RowLayoutStyle = Infragistics.Win.UltraWinGrid.RowLayoutStyle.ColumnLayout
        Me.gridLetters.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridLetters.DisplayLayout.MaxBandDepth = 1
        Me.gridLetters.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.gridLetters.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.gridLetters.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.gridLetters.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridLetters.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.gridLetters.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Me.gridLetters.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.gridLetters.DisplayLayout.Override.MaxSelectedRows = 1
        Me.gridLetters.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridLetters.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Appearance2.BackColor = System.Drawing.Color.Black
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.gridLetters.DisplayLayout.Override.SelectedRowAppearance = Appearance2
        Me.gridLetters.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridLetters.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridLetters.DisplayLayout.Override.SelectTypeGroupByRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridLetters.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridLetters.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridLetters.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        ValueList1.Key = "Recipient"
        ValueList1.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.gridLetters.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList1})
        Me.gridLetters.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridLetters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridLetters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridLetters.Location = New System.Drawing.Point(0, 156)
        Me.gridLetters.Name = "gridLetters"
        Me.gridLetters.Size = New System.Drawing.Size(565, 283)
        Me.gridLetters.TabIndex = 35
        Me.gridLetters.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'dsMain
        '
        Me.dsMain.DataSetName = "DB_1_0"
        Me.dsMain.EnforceConstraints = False
        Me.dsMain.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'pnlFactoryCommands
        '
        Me.pnlFactoryCommands.Controls.Add(Me.grpSelect)
        Me.pnlFactoryCommands.Controls.Add(Me.cmdFactoryGenerate)
        Me.pnlFactoryCommands.Controls.Add(Me.cmdFactorySend)
        Me.pnlFactoryCommands.Controls.Add(Me.cmdFactoryPrint)
        Me.pnlFactoryCommands.Controls.Add(Me.cmdFactoryView)
        Me.pnlFactoryCommands.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFactoryCommands.Location = New System.Drawing.Point(0, 52)
        Me.pnlFactoryCommands.Name = "pnlFactoryCommands"
        Me.pnlFactoryCommands.Size = New System.Drawing.Size(565, 104)
        Me.pnlFactoryCommands.TabIndex = 33
        '
        'grpSelect
        '
        Me.grpSelect.Controls.Add(Me.lnkSelectNone)
        Me.grpSelect.Controls.Add(Me.lnkSelectToBeEmailed)
        Me.grpSelect.Controls.Add(Me.lnkSelectToBePrinted)
        Me.grpSelect.Controls.Add(Me.lnkSelectAll)
        Me.grpSelect.Location = New System.Drawing.Point(8, 8)
        Me.grpSelect.Name = "grpSelect"
        Me.grpSelect.Size = New System.Drawing.Size(116, 88)
        Me.grpSelect.TabIndex = 37
        Me.grpSelect.TabStop = False
        Me.grpSelect.Text = "Select"
        '
        'lnkSelectNone
        '
        Me.lnkSelectNone.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkSelectNone.LinkColor = System.Drawing.Color.SteelBlue
        Me.lnkSelectNone.Location = New System.Drawing.Point(16, 68)
        Me.lnkSelectNone.Name = "lnkSelectNone"
        Me.lnkSelectNone.Size = New System.Drawing.Size(88, 16)
        Me.lnkSelectNone.TabIndex = 36
        Me.lnkSelectNone.TabStop = True
        Me.lnkSelectNone.Text = "Clear Selection"
        '
        'lnkSelectToBeEmailed
        '
        Me.lnkSelectToBeEmailed.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkSelectToBeEmailed.LinkColor = System.Drawing.Color.SteelBlue
        Me.lnkSelectToBeEmailed.Location = New System.Drawing.Point(16, 52)
        Me.lnkSelectToBeEmailed.Name = "lnkSelectToBeEmailed"
        Me.lnkSelectToBeEmailed.Size = New System.Drawing.Size(88, 16)
        Me.lnkSelectToBeEmailed.TabIndex = 35
        Me.lnkSelectToBeEmailed.TabStop = True
        Me.lnkSelectToBeEmailed.Text = "To Be E-mailed"
        '
        'lnkSelectToBePrinted
        '
        Me.lnkSelectToBePrinted.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkSelectToBePrinted.LinkColor = System.Drawing.Color.SteelBlue
        Me.lnkSelectToBePrinted.Location = New System.Drawing.Point(16, 36)
        Me.lnkSelectToBePrinted.Name = "lnkSelectToBePrinted"
        Me.lnkSelectToBePrinted.Size = New System.Drawing.Size(88, 16)
        Me.lnkSelectToBePrinted.TabIndex = 34
        Me.lnkSelectToBePrinted.TabStop = True
        Me.lnkSelectToBePrinted.Text = "To Be Printed"
        '
        'lnkSelectAll
        '
        Me.lnkSelectAll.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkSelectAll.LinkColor = System.Drawing.Color.SteelBlue
        Me.lnkSelectAll.Location = New System.Drawing.Point(16, 20)
        Me.lnkSelectAll.Name = "lnkSelectAll"
        Me.lnkSelectAll.Size = New System.Drawing.Size(88, 16)
        Me.lnkSelectAll.TabIndex = 33
        Me.lnkSelectAll.TabStop = True
        Me.lnkSelectAll.Text = "All Letters"
        '
        'cmdFactoryGenerate
        '
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Me.cmdFactoryGenerate.Appearance = Appearance3
        Me.cmdFactoryGenerate.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdFactoryGenerate.Location = New System.Drawing.Point(148, 12)
        Me.cmdFactoryGenerate.Name = "cmdFactoryGenerate"
        Me.cmdFactoryGenerate.Size = New System.Drawing.Size(116, 36)
        Me.cmdFactoryGenerate.TabIndex = 31
        Me.cmdFactoryGenerate.Text = "Generate"
        '
        'cmdFactorySend
        '
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Me.cmdFactorySend.Appearance = Appearance4
        Me.cmdFactorySend.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdFactorySend.Location = New System.Drawing.Point(148, 56)
        Me.cmdFactorySend.Name = "cmdFactorySend"
        Me.cmdFactorySend.Size = New System.Drawing.Size(116, 36)
        Me.cmdFactorySend.TabIndex = 29
        Me.cmdFactorySend.Text = "Send"
        '
        'cmdFactoryPrint
        '
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Me.cmdFactoryPrint.Appearance = Appearance5
        Me.cmdFactoryPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdFactoryPrint.Location = New System.Drawing.Point(280, 56)
        Me.cmdFactoryPrint.Name = "cmdFactoryPrint"
        Me.cmdFactoryPrint.Size = New System.Drawing.Size(116, 36)
        Me.cmdFactoryPrint.TabIndex = 28
        Me.cmdFactoryPrint.Text = "Print"
        '
        'cmdFactoryView
        '
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Me.cmdFactoryView.Appearance = Appearance6
        Me.cmdFactoryView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdFactoryView.Location = New System.Drawing.Point(280, 12)
        Me.cmdFactoryView.Name = "cmdFactoryView"
        Me.cmdFactoryView.Size = New System.Drawing.Size(116, 36)
        Me.cmdFactoryView.TabIndex = 32
        Me.cmdFactoryView.Text = "View"
        '
        'pgeStart
        '
        Me.pgeStart.Controls.Add(Me.UltraLabel2)
        Me.pgeStart.Controls.Add(Me.UltraLabel1)
        Me.pgeStart.Controls.Add(Me.cmdStartFactory)
        Me.pgeStart.Controls.Add(Me.cmdStartCreate)
        Me.pgeStart.Controls.Add(Me.lblUpdated)
        Me.pgeStart.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeStart.Name = "pgeStart"
        Me.pgeStart.Size = New System.Drawing.Size(565, 487)
        '
        'UltraLabel2
        '
        Appearance7.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.UltraLabel2.Appearance = Appearance7
        Me.UltraLabel2.Location = New System.Drawing.Point(16, 192)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(372, 32)
        Me.UltraLabel2.TabIndex = 33
        Me.UltraLabel2.Text = "Use the Letter Factory to Select and Generate the actual documents and then Send or Print them."
        '
        'UltraLabel1
        '
        Appearance8.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.UltraLabel1.Appearance = Appearance8
        Me.UltraLabel1.Location = New System.Drawing.Point(16, 68)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(372, 56)
        Me.UltraLabel1.TabIndex = 32
        Me.UltraLabel1.Text = resources.GetString("UltraLabel1.Text")
        '
        'cmdStartFactory
        '
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Me.cmdStartFactory.Appearance = Appearance9
        Me.cmdStartFactory.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdStartFactory.Location = New System.Drawing.Point(112, 232)
        Me.cmdStartFactory.Name = "cmdStartFactory"
        Me.cmdStartFactory.Size = New System.Drawing.Size(160, 36)
        Me.cmdStartFactory.TabIndex = 31
        Me.cmdStartFactory.Text = "Generate && Send"
        '
        'cmdStartCreate
        '
        Appearance10.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        Me.cmdStartCreate.Appearance = Appearance10
        Me.cmdStartCreate.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdStartCreate.Location = New System.Drawing.Point(112, 132)
        Me.cmdStartCreate.Name = "cmdStartCreate"
        Me.cmdStartCreate.Size = New System.Drawing.Size(160, 36)
        Me.cmdStartCreate.TabIndex = 30
        Me.cmdStartCreate.Text = "Create Missing Letters"
        '
        'lblUpdated
        '
        Appearance11.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance11.TextVAlignAsString = "Middle"
        Me.lblUpdated.Appearance = Appearance11
        Me.lblUpdated.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblUpdated.Location = New System.Drawing.Point(0, 463)
        Me.lblUpdated.Name = "lblUpdated"
        Me.lblUpdated.Size = New System.Drawing.Size(565, 24)
        Me.lblUpdated.TabIndex = 28
        Me.lblUpdated.Visible = False
        '
        'pgeResolution
        '
        Me.pgeResolution.Controls.Add(Me.Panel5)
        Me.pgeResolution.Controls.Add(Me.Panel6)
        Me.pgeResolution.Controls.Add(Me.Panel7)
        Me.pgeResolution.Controls.Add(Me.pnlResolutionInfo)
        Me.pgeResolution.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeResolution.Name = "pgeResolution"
        Me.pgeResolution.Size = New System.Drawing.Size(565, 487)
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lstResolutionRecipients)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 104)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        Me.Panel5.Size = New System.Drawing.Size(565, 351)
        Me.Panel5.TabIndex = 114
        '
        'lstResolutionRecipients
        '
        Me.lstResolutionRecipients.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstResolutionRecipients.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstResolutionRecipients.Location = New System.Drawing.Point(8, 0)
        Me.lstResolutionRecipients.Name = "lstResolutionRecipients"
        Me.lstResolutionRecipients.Size = New System.Drawing.Size(549, 351)
        Me.lstResolutionRecipients.SmallImageList = Me.imlTree
        Me.lstResolutionRecipients.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstResolutionRecipients.TabIndex = 104
        Me.lstResolutionRecipients.UseCompatibleStateImageBehavior = False
        Me.lstResolutionRecipients.View = System.Windows.Forms.View.List
        '
        'imlTree
        '
        Me.imlTree.ImageStream = CType(resources.GetObject("imlTree.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlTree.TransparentColor = System.Drawing.Color.Transparent
        Me.imlTree.Images.SetKeyName(0, "")
        Me.imlTree.Images.SetKeyName(1, "")
        Me.imlTree.Images.SetKeyName(2, "")
        Me.imlTree.Images.SetKeyName(3, "")
        Me.imlTree.Images.SetKeyName(4, "")
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.lblResolutionAddRecipient)
        Me.Panel6.Controls.Add(Me.txtResolutionAddRecipient)
        Me.Panel6.Controls.Add(Me.cmdResolutionAddRecipient)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 68)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(565, 36)
        Me.Panel6.TabIndex = 113
        '
        'lblResolutionAddRecipient
        '
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.lblResolutionAddRecipient.Appearance = Appearance12
        Me.lblResolutionAddRecipient.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblResolutionAddRecipient.Location = New System.Drawing.Point(8, 12)
        Me.lblResolutionAddRecipient.Name = "lblResolutionAddRecipient"
        Me.lblResolutionAddRecipient.Size = New System.Drawing.Size(76, 16)
        Me.lblResolutionAddRecipient.TabIndex = 109
        Me.lblResolutionAddRecipient.Text = "Add Recipient"
        '
        'txtResolutionAddRecipient
        '
        Me.txtResolutionAddRecipient.Location = New System.Drawing.Point(88, 8)
        Me.txtResolutionAddRecipient.Name = "txtResolutionAddRecipient"
        Me.txtResolutionAddRecipient.Size = New System.Drawing.Size(244, 21)
        Me.txtResolutionAddRecipient.TabIndex = 108
        Me.tipMain.SetToolTip(Me.txtResolutionAddRecipient, "Enter the beginning of a Recipients name, first, last or company and hit enter to select any matches.")
        '
        'cmdResolutionAddRecipient
        '
        Me.cmdResolutionAddRecipient.Enabled = False
        Me.cmdResolutionAddRecipient.Location = New System.Drawing.Point(340, 8)
        Me.cmdResolutionAddRecipient.Name = "cmdResolutionAddRecipient"
        Me.cmdResolutionAddRecipient.Size = New System.Drawing.Size(52, 20)
        Me.cmdResolutionAddRecipient.TabIndex = 107
        Me.cmdResolutionAddRecipient.Text = "<-- Add"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.cmdResolutionDeleteRecipients)
        Me.Panel7.Controls.Add(Me.cmdResolutionSelectRecipients)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(0, 455)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(565, 32)
        Me.Panel7.TabIndex = 112
        '
        'cmdResolutionDeleteRecipients
        '
        Me.cmdResolutionDeleteRecipients.Enabled = False
        Me.cmdResolutionDeleteRecipients.Location = New System.Drawing.Point(104, 4)
        Me.cmdResolutionDeleteRecipients.Name = "cmdResolutionDeleteRecipients"
        Me.cmdResolutionDeleteRecipients.Size = New System.Drawing.Size(75, 23)
        Me.cmdResolutionDeleteRecipients.TabIndex = 106
        Me.cmdResolutionDeleteRecipients.TabStop = False
        Me.cmdResolutionDeleteRecipients.Text = "Delete"
        '
        'cmdResolutionSelectRecipients
        '
        Me.cmdResolutionSelectRecipients.Location = New System.Drawing.Point(12, 4)
        Me.cmdResolutionSelectRecipients.Name = "cmdResolutionSelectRecipients"
        Me.cmdResolutionSelectRecipients.Size = New System.Drawing.Size(75, 23)
        Me.cmdResolutionSelectRecipients.TabIndex = 105
        Me.cmdResolutionSelectRecipients.TabStop = False
        Me.cmdResolutionSelectRecipients.Text = "Add..."
        '
        'pnlResolutionInfo
        '
        Me.pnlResolutionInfo.Controls.Add(Me.txtResolutionStatus)
        Me.pnlResolutionInfo.Controls.Add(Me.txtResolutionInitiator)
        Me.pnlResolutionInfo.Controls.Add(Me.txtResolutionVoteResult)
        Me.pnlResolutionInfo.Controls.Add(Me.txtResolutionCategory)
        Me.pnlResolutionInfo.Controls.Add(Me.lblResolutionVoteResult)
        Me.pnlResolutionInfo.Controls.Add(Me.lblResolutionDepartment)
        Me.pnlResolutionInfo.Controls.Add(Me.lblResolutionCategory)
        Me.pnlResolutionInfo.Controls.Add(Me.txtResolutionDepartment)
        Me.pnlResolutionInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlResolutionInfo.Location = New System.Drawing.Point(0, 0)
        Me.pnlResolutionInfo.Name = "pnlResolutionInfo"
        Me.pnlResolutionInfo.Size = New System.Drawing.Size(565, 68)
        Me.pnlResolutionInfo.TabIndex = 29
        '
        'txtResolutionStatus
        '
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.txtResolutionStatus.Appearance = Appearance13
        Me.txtResolutionStatus.Location = New System.Drawing.Point(248, 48)
        Me.txtResolutionStatus.Name = "txtResolutionStatus"
        Me.txtResolutionStatus.Size = New System.Drawing.Size(144, 14)
        Me.txtResolutionStatus.TabIndex = 7
        Me.txtResolutionStatus.UseMnemonic = False
        '
        'txtResolutionInitiator
        '
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.txtResolutionInitiator.Appearance = Appearance14
        Me.txtResolutionInitiator.Location = New System.Drawing.Point(248, 28)
        Me.txtResolutionInitiator.Name = "txtResolutionInitiator"
        Me.txtResolutionInitiator.Size = New System.Drawing.Size(144, 14)
        Me.txtResolutionInitiator.TabIndex = 6
        Me.txtResolutionInitiator.UseMnemonic = False
        '
        'txtResolutionVoteResult
        '
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.txtResolutionVoteResult.Appearance = Appearance15
        Me.txtResolutionVoteResult.Location = New System.Drawing.Point(68, 48)
        Me.txtResolutionVoteResult.Name = "txtResolutionVoteResult"
        Me.txtResolutionVoteResult.Size = New System.Drawing.Size(168, 14)
        Me.txtResolutionVoteResult.TabIndex = 5
        Me.txtResolutionVoteResult.UseMnemonic = False
        '
        'txtResolutionCategory
        '
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.txtResolutionCategory.Appearance = Appearance16
        Me.txtResolutionCategory.Location = New System.Drawing.Point(68, 8)
        Me.txtResolutionCategory.Name = "txtResolutionCategory"
        Me.txtResolutionCategory.Size = New System.Drawing.Size(324, 14)
        Me.txtResolutionCategory.TabIndex = 4
        Me.txtResolutionCategory.UseMnemonic = False
        '
        'lblResolutionVoteResult
        '
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblResolutionVoteResult.Appearance = Appearance17
        Me.lblResolutionVoteResult.Location = New System.Drawing.Point(8, 48)
        Me.lblResolutionVoteResult.Name = "lblResolutionVoteResult"
        Me.lblResolutionVoteResult.Size = New System.Drawing.Size(56, 14)
        Me.lblResolutionVoteResult.TabIndex = 3
        Me.lblResolutionVoteResult.Text = "Vote"
        '
        'lblResolutionDepartment
        '
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblResolutionDepartment.Appearance = Appearance18
        Me.lblResolutionDepartment.Location = New System.Drawing.Point(8, 28)
        Me.lblResolutionDepartment.Name = "lblResolutionDepartment"
        Me.lblResolutionDepartment.Size = New System.Drawing.Size(56, 14)
        Me.lblResolutionDepartment.TabIndex = 2
        Me.lblResolutionDepartment.Text = "Dept."
        '
        'lblResolutionCategory
        '
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblResolutionCategory.Appearance = Appearance19
        Me.lblResolutionCategory.Location = New System.Drawing.Point(8, 8)
        Me.lblResolutionCategory.Name = "lblResolutionCategory"
        Me.lblResolutionCategory.Size = New System.Drawing.Size(56, 14)
        Me.lblResolutionCategory.TabIndex = 1
        Me.lblResolutionCategory.Text = "Category"
        '
        'txtResolutionDepartment
        '
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.txtResolutionDepartment.Appearance = Appearance20
        Me.txtResolutionDepartment.Location = New System.Drawing.Point(68, 28)
        Me.txtResolutionDepartment.Name = "txtResolutionDepartment"
        Me.txtResolutionDepartment.Size = New System.Drawing.Size(168, 14)
        Me.txtResolutionDepartment.TabIndex = 0
        Me.txtResolutionDepartment.UseMnemonic = False
        '
        'pgeLegalNotice
        '
        Me.pgeLegalNotice.Controls.Add(Me.Panel4)
        Me.pgeLegalNotice.Controls.Add(Me.Panel3)
        Me.pgeLegalNotice.Controls.Add(Me.Panel2)
        Me.pgeLegalNotice.Controls.Add(Me.pnlLegalNoticeInfo)
        Me.pgeLegalNotice.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeLegalNotice.Name = "pgeLegalNotice"
        Me.pgeLegalNotice.Size = New System.Drawing.Size(565, 487)
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lstLegalNoticeRecipients)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 104)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        Me.Panel4.Size = New System.Drawing.Size(565, 351)
        Me.Panel4.TabIndex = 111
        '
        'lstLegalNoticeRecipients
        '
        Me.lstLegalNoticeRecipients.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstLegalNoticeRecipients.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstLegalNoticeRecipients.Location = New System.Drawing.Point(8, 0)
        Me.lstLegalNoticeRecipients.Name = "lstLegalNoticeRecipients"
        Me.lstLegalNoticeRecipients.Size = New System.Drawing.Size(549, 351)
        Me.lstLegalNoticeRecipients.SmallImageList = Me.imlTree
        Me.lstLegalNoticeRecipients.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstLegalNoticeRecipients.TabIndex = 104
        Me.lstLegalNoticeRecipients.UseCompatibleStateImageBehavior = False
        Me.lstLegalNoticeRecipients.View = System.Windows.Forms.View.List
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblLegalNoticeAddRecipient)
        Me.Panel3.Controls.Add(Me.txtLegalNoticeAddRecipient)
        Me.Panel3.Controls.Add(Me.cmdLegalNoticeAddRecipient)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 68)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(565, 36)
        Me.Panel3.TabIndex = 110
        '
        'lblLegalNoticeAddRecipient
        '
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.lblLegalNoticeAddRecipient.Appearance = Appearance21
        Me.lblLegalNoticeAddRecipient.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLegalNoticeAddRecipient.Location = New System.Drawing.Point(8, 12)
        Me.lblLegalNoticeAddRecipient.Name = "lblLegalNoticeAddRecipient"
        Me.lblLegalNoticeAddRecipient.Size = New System.Drawing.Size(76, 16)
        Me.lblLegalNoticeAddRecipient.TabIndex = 109
        Me.lblLegalNoticeAddRecipient.Text = "Add Recipient"
        '
        'txtLegalNoticeAddRecipient
        '
        Me.txtLegalNoticeAddRecipient.Location = New System.Drawing.Point(88, 8)
        Me.txtLegalNoticeAddRecipient.Name = "txtLegalNoticeAddRecipient"
        Me.txtLegalNoticeAddRecipient.Size = New System.Drawing.Size(244, 21)
        Me.txtLegalNoticeAddRecipient.TabIndex = 108
        Me.tipMain.SetToolTip(Me.txtLegalNoticeAddRecipient, "Enter the beginning of a Recipients name, first, last or company and hit enter to select any matches.")
        '
        'cmdLegalNoticeAddRecipient
        '
        Me.cmdLegalNoticeAddRecipient.Enabled = False
        Me.cmdLegalNoticeAddRecipient.Location = New System.Drawing.Point(340, 8)
        Me.cmdLegalNoticeAddRecipient.Name = "cmdLegalNoticeAddRecipient"
        Me.cmdLegalNoticeAddRecipient.Size = New System.Drawing.Size(52, 20)
        Me.cmdLegalNoticeAddRecipient.TabIndex = 107
        Me.cmdLegalNoticeAddRecipient.Text = "<-- Add"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdLegalNoticeDeleteRecipients)
        Me.Panel2.Controls.Add(Me.cmdLegalNoticeSelectRecipients)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 455)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(565, 32)
        Me.Panel2.TabIndex = 109
        '
        'cmdLegalNoticeDeleteRecipients
        '
        Me.cmdLegalNoticeDeleteRecipients.Enabled = False
        Me.cmdLegalNoticeDeleteRecipients.Location = New System.Drawing.Point(104, 4)
        Me.cmdLegalNoticeDeleteRecipients.Name = "cmdLegalNoticeDeleteRecipients"
        Me.cmdLegalNoticeDeleteRecipients.Size = New System.Drawing.Size(75, 23)
        Me.cmdLegalNoticeDeleteRecipients.TabIndex = 106
        Me.cmdLegalNoticeDeleteRecipients.TabStop = False
        Me.cmdLegalNoticeDeleteRecipients.Text = "Delete"
        '
        'cmdLegalNoticeSelectRecipients
        '
        Me.cmdLegalNoticeSelectRecipients.Location = New System.Drawing.Point(12, 4)
        Me.cmdLegalNoticeSelectRecipients.Name = "cmdLegalNoticeSelectRecipients"
        Me.cmdLegalNoticeSelectRecipients.Size = New System.Drawing.Size(75, 23)
        Me.cmdLegalNoticeSelectRecipients.TabIndex = 105
        Me.cmdLegalNoticeSelectRecipients.TabStop = False
        Me.cmdLegalNoticeSelectRecipients.Text = "Add..."
        '
        'pnlLegalNoticeInfo
        '
        Me.pnlLegalNoticeInfo.Controls.Add(Me.lblLegalNoticeStatus)
        Me.pnlLegalNoticeInfo.Controls.Add(Me.txtLegalNoticeStatus)
        Me.pnlLegalNoticeInfo.Controls.Add(Me.txtLegalNoticePublish)
        Me.pnlLegalNoticeInfo.Controls.Add(Me.txtLegalNoticeOriginResolution)
        Me.pnlLegalNoticeInfo.Controls.Add(Me.lblLegalNoticePublish)
        Me.pnlLegalNoticeInfo.Controls.Add(Me.lblLegalNoticeOriginResolution)
        Me.pnlLegalNoticeInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLegalNoticeInfo.Location = New System.Drawing.Point(0, 0)
        Me.pnlLegalNoticeInfo.Name = "pnlLegalNoticeInfo"
        Me.pnlLegalNoticeInfo.Size = New System.Drawing.Size(565, 68)
        Me.pnlLegalNoticeInfo.TabIndex = 108
        '
        'lblLegalNoticeStatus
        '
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblLegalNoticeStatus.Appearance = Appearance22
        Me.lblLegalNoticeStatus.Location = New System.Drawing.Point(204, 28)
        Me.lblLegalNoticeStatus.Name = "lblLegalNoticeStatus"
        Me.lblLegalNoticeStatus.Size = New System.Drawing.Size(40, 14)
        Me.lblLegalNoticeStatus.TabIndex = 8
        Me.lblLegalNoticeStatus.Text = "Status"
        '
        'txtLegalNoticeStatus
        '
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.txtLegalNoticeStatus.Appearance = Appearance23
        Me.txtLegalNoticeStatus.Location = New System.Drawing.Point(248, 28)
        Me.txtLegalNoticeStatus.Name = "txtLegalNoticeStatus"
        Me.txtLegalNoticeStatus.Size = New System.Drawing.Size(144, 14)
        Me.txtLegalNoticeStatus.TabIndex = 7
        Me.txtLegalNoticeStatus.UseMnemonic = False
        '
        'txtLegalNoticePublish
        '
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.txtLegalNoticePublish.Appearance = Appearance24
        Me.txtLegalNoticePublish.Location = New System.Drawing.Point(72, 28)
        Me.txtLegalNoticePublish.Name = "txtLegalNoticePublish"
        Me.txtLegalNoticePublish.Size = New System.Drawing.Size(112, 14)
        Me.txtLegalNoticePublish.TabIndex = 5
        Me.txtLegalNoticePublish.UseMnemonic = False
        '
        'txtLegalNoticeOriginResolution
        '
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.txtLegalNoticeOriginResolution.Appearance = Appearance25
        Me.txtLegalNoticeOriginResolution.Location = New System.Drawing.Point(72, 8)
        Me.txtLegalNoticeOriginResolution.Name = "txtLegalNoticeOriginResolution"
        Me.txtLegalNoticeOriginResolution.Size = New System.Drawing.Size(320, 14)
        Me.txtLegalNoticeOriginResolution.TabIndex = 4
        Me.txtLegalNoticeOriginResolution.UseMnemonic = False
        '
        'lblLegalNoticePublish
        '
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblLegalNoticePublish.Appearance = Appearance26
        Me.lblLegalNoticePublish.Location = New System.Drawing.Point(8, 28)
        Me.lblLegalNoticePublish.Name = "lblLegalNoticePublish"
        Me.lblLegalNoticePublish.Size = New System.Drawing.Size(60, 14)
        Me.lblLegalNoticePublish.TabIndex = 3
        Me.lblLegalNoticePublish.Text = "Publish"
        '
        'lblLegalNoticeOriginResolution
        '
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblLegalNoticeOriginResolution.Appearance = Appearance27
        Me.lblLegalNoticeOriginResolution.Location = New System.Drawing.Point(8, 8)
        Me.lblLegalNoticeOriginResolution.Name = "lblLegalNoticeOriginResolution"
        Me.lblLegalNoticeOriginResolution.Size = New System.Drawing.Size(60, 14)
        Me.lblLegalNoticeOriginResolution.TabIndex = 1
        Me.lblLegalNoticeOriginResolution.Text = "Origin Doc"
        '
        'pgeLetter
        '
        Me.pgeLetter.Controls.Add(Me.gridLetterItem)
        Me.pgeLetter.Controls.Add(Me.Panel1)
        Me.pgeLetter.Controls.Add(Me.pnlLetterInfo)
        Me.pgeLetter.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeLetter.Name = "pgeLetter"
        Me.pgeLetter.Size = New System.Drawing.Size(565, 487)
        '
        'gridLetterItem
        '
        Me.gridLetterItem.DataSource = Me.dsMain.LetterItem
        Appearance28.BackColor = System.Drawing.Color.White
        Me.gridLetterItem.DisplayLayout.Appearance = Appearance28
        Me.gridLetterItem.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand2.AddButtonCaption = "Resolution"
        UltraGridColumn23.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn23.Header.VisiblePosition = 0
        UltraGridColumn23.Hidden = True
        UltraGridColumn23.Width = 325
        UltraGridColumn24.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn24.Header.VisiblePosition = 1
        UltraGridColumn24.Hidden = True
        UltraGridColumn24.Width = 101
        UltraGridColumn25.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn25.Header.Caption = "Res ID"
        UltraGridColumn25.Header.VisiblePosition = 2
        UltraGridColumn25.Hidden = True
        UltraGridColumn25.MaxWidth = 70
        UltraGridColumn25.MinWidth = 70
        UltraGridColumn25.Width = 70
        UltraGridColumn26.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn26.Header.VisiblePosition = 3
        UltraGridColumn26.Hidden = True
        UltraGridColumn26.Width = 74
        UltraGridColumn27.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn27.Header.VisiblePosition = 6
        UltraGridColumn27.MaxWidth = 100
        UltraGridColumn27.MinWidth = 75
        UltraGridColumn27.Width = 97
        UltraGridColumn28.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn28.Header.VisiblePosition = 5
        UltraGridColumn28.Width = 349
        UltraGridColumn29.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn29.Header.Caption = "Doc #"
        UltraGridColumn29.Header.VisiblePosition = 4
        UltraGridColumn29.MaxWidth = 100
        UltraGridColumn29.MinWidth = 100
        UltraGridColumn29.Width = 100
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29})
        UltraGridBand2.Header.Caption = ""
        Me.gridLetterItem.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.gridLetterItem.DisplayLayout.MaxBandDepth = 1
        Me.gridLetterItem.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridLetterItem.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Me.gridLetterItem.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.gridLetterItem.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.gridLetterItem.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.gridLetterItem.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.gridLetterItem.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Me.gridLetterItem.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridLetterItem.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance29.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridLetterItem.DisplayLayout.Override.RowAlternateAppearance = Appearance29
        Appearance30.BackColor = System.Drawing.Color.White
        Me.gridLetterItem.DisplayLayout.Override.RowAppearance = Appearance30
        Appearance31.ForeColor = System.Drawing.Color.Blue
        Me.gridLetterItem.DisplayLayout.Override.RowPreviewAppearance = Appearance31
        Me.gridLetterItem.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridLetterItem.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.gridLetterItem.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridLetterItem.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridLetterItem.DisplayLayout.Override.SelectTypeGroupByRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridLetterItem.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.SingleAutoDrag
        Me.gridLetterItem.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        ValueList2.Key = "Meeting"
        ValueList2.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList3.Key = "Department"
        ValueList3.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList4.Key = "ResolutionCategory"
        ValueList4.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList5.Key = "ResolutionStatus"
        ValueList5.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.gridLetterItem.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList2, ValueList3, ValueList4, ValueList5})
        Me.gridLetterItem.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridLetterItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridLetterItem.Location = New System.Drawing.Point(0, 156)
        Me.gridLetterItem.Name = "gridLetterItem"
        Me.gridLetterItem.Size = New System.Drawing.Size(565, 331)
        Me.gridLetterItem.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblSentDetails)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 128)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(565, 28)
        Me.Panel1.TabIndex = 29
        '
        'lblSentDetails
        '
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Appearance32.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lblSentDetails.Appearance = Appearance32
        Me.lblSentDetails.BackColorInternal = System.Drawing.Color.White
        Me.lblSentDetails.InnerBorderPadding = New System.Drawing.Size(8, 0)
        Me.lblSentDetails.Location = New System.Drawing.Point(9, 3)
        Me.lblSentDetails.Name = "lblSentDetails"
        Me.lblSentDetails.Size = New System.Drawing.Size(549, 22)
        Me.lblSentDetails.TabIndex = 2
        Me.lblSentDetails.UseMnemonic = False
        Me.lblSentDetails.WrapText = False
        '
        'pnlLetterInfo
        '
        Me.pnlLetterInfo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlLetterInfo.Controls.Add(Me.chkSignOff)
        Me.pnlLetterInfo.Controls.Add(Me.lblCompany)
        Me.pnlLetterInfo.Controls.Add(Me.txtCompany)
        Me.pnlLetterInfo.Controls.Add(Me.txtZip)
        Me.pnlLetterInfo.Controls.Add(Me.txtState)
        Me.pnlLetterInfo.Controls.Add(Me.lblAdressee)
        Me.pnlLetterInfo.Controls.Add(Me.txtCity)
        Me.pnlLetterInfo.Controls.Add(Me.txtAddress2)
        Me.pnlLetterInfo.Controls.Add(Me.txtAddress1)
        Me.pnlLetterInfo.Controls.Add(Me.txtEmail)
        Me.pnlLetterInfo.Controls.Add(Me.chkSendEmail)
        Me.pnlLetterInfo.Controls.Add(Me.chkSendMail)
        Me.pnlLetterInfo.Controls.Add(Me.txtAddressee)
        Me.pnlLetterInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLetterInfo.Location = New System.Drawing.Point(0, 0)
        Me.pnlLetterInfo.MaximumSize = New System.Drawing.Size(397, 128)
        Me.pnlLetterInfo.Name = "pnlLetterInfo"
        Me.pnlLetterInfo.Size = New System.Drawing.Size(397, 128)
        Me.pnlLetterInfo.TabIndex = 28
        '
        'chkSignOff
        '
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.chkSignOff.Appearance = Appearance33
        GridBagConstraint1.Anchor = Infragistics.Win.Layout.AnchorType.West
        GridBagConstraint1.OriginX = 1
        GridBagConstraint1.OriginY = 5
        Me.layoutLetterInfo.SetGridBagConstraint(Me.chkSignOff, GridBagConstraint1)
        Me.chkSignOff.Location = New System.Drawing.Point(0, 102)
        Me.chkSignOff.Name = "chkSignOff"
        Me.chkSignOff.Size = New System.Drawing.Size(156, 16)
        Me.chkSignOff.TabIndex = 12
        Me.chkSignOff.Text = "Include Sign-Off sheet"
        '
        'lblCompany
        '
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.lblCompany.Appearance = Appearance34
        Me.lblCompany.BackColorInternal = System.Drawing.Color.Transparent
        GridBagConstraint2.Anchor = Infragistics.Win.Layout.AnchorType.West
        GridBagConstraint2.OriginX = 1
        GridBagConstraint2.OriginY = 2
        Me.layoutLetterInfo.SetGridBagConstraint(Me.lblCompany, GridBagConstraint2)
        Me.lblCompany.Location = New System.Drawing.Point(0, 45)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(72, 16)
        Me.lblCompany.TabIndex = 2
        Me.lblCompany.Text = "Company"
        '
        'txtCompany
        '
        GridBagConstraint3.Fill = Infragistics.Win.Layout.FillType.Horizontal
        GridBagConstraint3.Insets.Right = 6
        GridBagConstraint3.OriginX = 1
        GridBagConstraint3.OriginY = 3
        Me.layoutLetterInfo.SetGridBagConstraint(Me.txtCompany, GridBagConstraint3)
        Me.txtCompany.Location = New System.Drawing.Point(0, 64)
        Me.txtCompany.MaxLength = 50
        Me.txtCompany.Name = "txtCompany"
        Me.layoutLetterInfo.SetPreferredSize(Me.txtCompany, New System.Drawing.Size(164, 21))
        Me.txtCompany.Size = New System.Drawing.Size(167, 21)
        Me.txtCompany.TabIndex = 3
        '
        'txtZip
        '
        Me.txtZip.Enabled = False
        GridBagConstraint4.Fill = Infragistics.Win.Layout.FillType.Horizontal
        GridBagConstraint4.Insets.Right = 6
        GridBagConstraint4.OriginX = 4
        GridBagConstraint4.OriginY = 3
        Me.layoutLetterInfo.SetGridBagConstraint(Me.txtZip, GridBagConstraint4)
        Me.txtZip.Location = New System.Drawing.Point(314, 64)
        Me.txtZip.MaxLength = CWeightLetterSummary
        Me.txtZip.Name = "txtZip"
        Me.layoutLetterInfo.SetPreferredSize(Me.txtZip, New System.Drawing.Size(75, 21))
        Me.txtZip.RequiredField = True
        Me.txtZip.Size = New System.Drawing.Size(77, 21)
        Me.txtZip.TabIndex = 9
        '
        'txtState
        '
        Me.txtState.Enabled = False
        GridBagConstraint5.Insets.Right = 6
        GridBagConstraint5.OriginX = 3
        GridBagConstraint5.OriginY = 3
        Me.layoutLetterInfo.SetGridBagConstraint(Me.txtState, GridBagConstraint5)
        Me.txtState.Location = New System.Drawing.Point(282, 64)
        Me.txtState.MaxLength = 2
        Me.txtState.Name = "txtState"
        Me.txtState.RequiredField = True
        Me.txtState.Size = New System.Drawing.Size(25, 21)
        Me.txtState.TabIndex = 8
        '
        'lblAdressee
        '
        Appearance35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.lblAdressee.Appearance = Appearance35
        Me.lblAdressee.BackColorInternal = System.Drawing.Color.Transparent
        GridBagConstraint6.Anchor = Infragistics.Win.Layout.AnchorType.West
        GridBagConstraint6.OriginX = 1
        GridBagConstraint6.OriginY = 0
        Me.layoutLetterInfo.SetGridBagConstraint(Me.lblAdressee, GridBagConstraint6)
        Me.lblAdressee.Location = New System.Drawing.Point(0, 6)
        Me.lblAdressee.Name = "lblAdressee"
        Me.lblAdressee.Size = New System.Drawing.Size(100, 16)
        Me.lblAdressee.TabIndex = 0
        Me.lblAdressee.Text = "Addressee Name"
        '
        'txtCity
        '
        Me.txtCity.Enabled = False
        GridBagConstraint7.Fill = Infragistics.Win.Layout.FillType.Horizontal
        GridBagConstraint7.Insets.Right = 6
        GridBagConstraint7.OriginX = 2
        GridBagConstraint7.OriginY = 3
        Me.layoutLetterInfo.SetGridBagConstraint(Me.txtCity, GridBagConstraint7)
        Me.txtCity.Location = New System.Drawing.Point(173, 64)
        Me.txtCity.MaxLength = 30
        Me.txtCity.Name = "txtCity"
        Me.layoutLetterInfo.SetPreferredSize(Me.txtCity, New System.Drawing.Size(100, 21))
        Me.txtCity.RequiredField = True
        Me.txtCity.Size = New System.Drawing.Size(103, 21)
        Me.txtCity.TabIndex = 7
        '
        'txtAddress2
        '
        Me.txtAddress2.Enabled = False
        GridBagConstraint8.Fill = Infragistics.Win.Layout.FillType.Horizontal
        GridBagConstraint8.Insets.Right = 6
        GridBagConstraint8.OriginX = 2
        GridBagConstraint8.OriginY = 2
        GridBagConstraint8.SpanX = 3
        Me.layoutLetterInfo.SetGridBagConstraint(Me.txtAddress2, GridBagConstraint8)
        Me.txtAddress2.Location = New System.Drawing.Point(173, 43)
        Me.txtAddress2.MaxLength = 50
        Me.txtAddress2.Name = "txtAddress2"
        Me.layoutLetterInfo.SetPreferredSize(Me.txtAddress2, New System.Drawing.Size(140, 21))
        Me.txtAddress2.Size = New System.Drawing.Size(218, 21)
        Me.txtAddress2.TabIndex = 6
        '
        'txtAddress1
        '
        Me.txtAddress1.Enabled = False
        GridBagConstraint9.Fill = Infragistics.Win.Layout.FillType.Horizontal
        GridBagConstraint9.Insets.Right = 6
        GridBagConstraint9.OriginX = 2
        GridBagConstraint9.OriginY = 1
        GridBagConstraint9.SpanX = 3
        Me.layoutLetterInfo.SetGridBagConstraint(Me.txtAddress1, GridBagConstraint9)
        Me.txtAddress1.Location = New System.Drawing.Point(173, 22)
        Me.txtAddress1.MaxLength = 50
        Me.txtAddress1.Name = "txtAddress1"
        Me.layoutLetterInfo.SetPreferredSize(Me.txtAddress1, New System.Drawing.Size(140, 21))
        Me.txtAddress1.RequiredField = True
        Me.txtAddress1.Size = New System.Drawing.Size(218, 21)
        Me.txtAddress1.TabIndex = 5
        '
        'txtEmail
        '
        Me.txtEmail.Enabled = False
        GridBagConstraint10.Fill = Infragistics.Win.Layout.FillType.Horizontal
        GridBagConstraint10.Insets.Right = 6
        GridBagConstraint10.OriginX = 2
        GridBagConstraint10.OriginY = 5
        GridBagConstraint10.SpanX = 3
        Me.layoutLetterInfo.SetGridBagConstraint(Me.txtEmail, GridBagConstraint10)
        Me.txtEmail.Location = New System.Drawing.Point(173, 100)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.layoutLetterInfo.SetPreferredSize(Me.txtEmail, New System.Drawing.Size(164, 21))
        Me.txtEmail.RequiredField = True
        Me.txtEmail.Size = New System.Drawing.Size(218, 21)
        Me.txtEmail.TabIndex = 11
        '
        'chkSendEmail
        '
        Appearance36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.chkSendEmail.Appearance = Appearance36
        GridBagConstraint11.Anchor = Infragistics.Win.Layout.AnchorType.West
        GridBagConstraint11.OriginX = 2
        GridBagConstraint11.OriginY = 4
        Me.layoutLetterInfo.SetGridBagConstraint(Me.chkSendEmail, GridBagConstraint11)
        Me.chkSendEmail.Location = New System.Drawing.Point(173, 85)
        Me.chkSendEmail.Name = "chkSendEmail"
        Me.chkSendEmail.Size = New System.Drawing.Size(84, CWeightLetterSummary)
        Me.chkSendEmail.TabIndex = 10
        Me.chkSendEmail.Text = "Send Email"
        '
        'chkSendMail
        '
        Appearance39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.chkSendMail.Appearance = Appearance39
        GridBagConstraint12.Anchor = Infragistics.Win.Layout.AnchorType.West
        GridBagConstraint12.OriginX = 2
        GridBagConstraint12.OriginY = 0
        Me.layoutLetterInfo.SetGridBagConstraint(Me.chkSendMail, GridBagConstraint12)
        Me.chkSendMail.Location = New System.Drawing.Point(173, 6)
        Me.chkSendMail.Name = "chkSendMail"
        Me.chkSendMail.Size = New System.Drawing.Size(84, 16)
        Me.chkSendMail.TabIndex = 4
        Me.chkSendMail.Text = "Send Mail"
        '
        'txtAddressee
        '
        GridBagConstraint13.Fill = Infragistics.Win.Layout.FillType.Horizontal
        GridBagConstraint13.Insets.Right = 6
        GridBagConstraint13.OriginX = 1
        GridBagConstraint13.OriginY = 1
        Me.layoutLetterInfo.SetGridBagConstraint(Me.txtAddressee, GridBagConstraint13)
        Me.txtAddressee.Location = New System.Drawing.Point(0, 22)
        Me.txtAddressee.MaxLength = 50
        Me.txtAddressee.Name = "txtAddressee"
        Me.layoutLetterInfo.SetPreferredSize(Me.txtAddressee, New System.Drawing.Size(164, 21))
        Me.txtAddressee.RequiredField = True
        Me.txtAddressee.Size = New System.Drawing.Size(167, 21)
        Me.txtAddressee.TabIndex = 1
        '
        'lblMeetingCancelledAlert
        '
        Appearance37.ForeColor = System.Drawing.Color.Maroon
        Appearance37.Image = CType(resources.GetObject("Appearance37.Image"), Object)
        Appearance37.TextVAlignAsString = "Middle"
        Me.lblMeetingCancelledAlert.Appearance = Appearance37
        Me.lblMeetingCancelledAlert.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblMeetingCancelledAlert.Location = New System.Drawing.Point(0, 439)
        Me.lblMeetingCancelledAlert.Name = "lblMeetingCancelledAlert"
        Me.lblMeetingCancelledAlert.Size = New System.Drawing.Size(565, 24)
        Me.lblMeetingCancelledAlert.TabIndex = 27
        Me.lblMeetingCancelledAlert.Text = "This Meeting was Cancelled."
        Me.tipMain.SetToolTip(Me.lblMeetingCancelledAlert, "Double-Click to Re-Validate this Item.")
        Me.lblMeetingCancelledAlert.UseMnemonic = False
        Me.lblMeetingCancelledAlert.Visible = False
        '
        'lblDetailError
        '
        Appearance38.ForeColor = System.Drawing.Color.Maroon
        Appearance38.Image = CType(resources.GetObject("Appearance38.Image"), Object)
        Appearance38.TextVAlignAsString = "Middle"
        Me.lblDetailError.Appearance = Appearance38
        Me.lblDetailError.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDetailError.Location = New System.Drawing.Point(0, 463)
        Me.lblDetailError.Name = "lblDetailError"
        Me.lblDetailError.Size = New System.Drawing.Size(565, 24)
        Me.lblDetailError.TabIndex = 26
        Me.tipMain.SetToolTip(Me.lblDetailError, "Double-Click to Re-Validate this Item.")
        Me.lblDetailError.UseMnemonic = False
        Me.lblDetailError.Visible = False
        '
        'pnlDetailsHeading
        '
        Me.pnlDetailsHeading.BackColor = System.Drawing.Color.SteelBlue
        Me.pnlDetailsHeading.Controls.Add(Me.lblDetailsTitle)
        Me.pnlDetailsHeading.Controls.Add(Me.lblDetailsSubject)
        Me.pnlDetailsHeading.Controls.Add(Me.pnlDetailsTile)
        Me.pnlDetailsHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDetailsHeading.Location = New System.Drawing.Point(0, 0)
        Me.pnlDetailsHeading.Name = "pnlDetailsHeading"
        Me.pnlDetailsHeading.Size = New System.Drawing.Size(565, 52)
        Me.pnlDetailsHeading.TabIndex = 0
        '
        'lblDetailsTitle
        '
        Appearance40.FontData.BoldAsString = "True"
        Appearance40.FontData.SizeInPoints = 18.0!
        Appearance40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        Appearance40.TextVAlignAsString = "Bottom"
        Me.lblDetailsTitle.Appearance = Appearance40
        Me.lblDetailsTitle.BackColorInternal = System.Drawing.Color.White
        Me.lblDetailsTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDetailsTitle.InnerBorderPadding = New System.Drawing.Size(4, 0)
        Me.lblDetailsTitle.Location = New System.Drawing.Point(52, 0)
        Me.lblDetailsTitle.Name = "lblDetailsTitle"
        Me.lblDetailsTitle.Size = New System.Drawing.Size(513, 36)
        Me.lblDetailsTitle.TabIndex = 0
        Me.lblDetailsTitle.Text = "Letter Factory"
        Me.lblDetailsTitle.UseMnemonic = False
        Me.lblDetailsTitle.WrapText = False
        '
        'lblDetailsSubject
        '
        Appearance41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Appearance41.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lblDetailsSubject.Appearance = Appearance41
        Me.lblDetailsSubject.BackColorInternal = System.Drawing.Color.White
        Me.lblDetailsSubject.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDetailsSubject.InnerBorderPadding = New System.Drawing.Size(8, 0)
        Me.lblDetailsSubject.Location = New System.Drawing.Point(52, 36)
        Me.lblDetailsSubject.Name = "lblDetailsSubject"
        Me.lblDetailsSubject.Size = New System.Drawing.Size(513, 16)
        Me.lblDetailsSubject.TabIndex = 1
        Me.lblDetailsSubject.Text = "General Information & Tasks for the Letters"
        Me.lblDetailsSubject.UseMnemonic = False
        Me.lblDetailsSubject.WrapText = False
        '
        'pnlDetailsTile
        '
        Me.pnlDetailsTile.BackColor = System.Drawing.Color.White
        Me.pnlDetailsTile.BackgroundImage = CType(resources.GetObject("pnlDetailsTile.BackgroundImage"), System.Drawing.Image)
        Me.pnlDetailsTile.Controls.Add(Me.pbDetailsTile)
        Me.pnlDetailsTile.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlDetailsTile.Location = New System.Drawing.Point(0, 0)
        Me.pnlDetailsTile.Name = "pnlDetailsTile"
        Me.pnlDetailsTile.Size = New System.Drawing.Size(52, 52)
        Me.pnlDetailsTile.TabIndex = 7
        '
        'pbDetailsTile
        '
        Me.pbDetailsTile.BackColor = System.Drawing.Color.Transparent
        Me.pbDetailsTile.BorderShadowColor = System.Drawing.Color.Empty
        Me.pbDetailsTile.DefaultImage = CType(resources.GetObject("pbDetailsTile.DefaultImage"), System.Drawing.Image)
        Me.pbDetailsTile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbDetailsTile.Location = New System.Drawing.Point(0, 0)
        Me.pbDetailsTile.Name = "pbDetailsTile"
        Me.pbDetailsTile.Size = New System.Drawing.Size(52, 52)
        Me.pbDetailsTile.TabIndex = 0
        Me.pbDetailsTile.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'pgeMissing
        '
        Me.pgeMissing.Controls.Add(Me.gridMissing)
        Me.pgeMissing.Controls.Add(Me.Panel8)
        Me.pgeMissing.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeMissing.Name = "pgeMissing"
        Me.pgeMissing.Size = New System.Drawing.Size(565, 487)
        '
        'gridMissing
        '
        Me.gridMissing.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridMissing.DataSource = Me.dtMissing
        Appearance42.BackColor = System.Drawing.Color.White
        Me.gridMissing.DisplayLayout.Appearance = Appearance42
        Me.gridMissing.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand3.AddButtonCaption = "Department"
        UltraGridColumn30.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn30.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn30.Header.Caption = "Recipient"
        UltraGridColumn30.Header.VisiblePosition = 3
        UltraGridColumn30.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn30.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn30.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(88, 0)
        UltraGridColumn30.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn30.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn30.Width = 84
        UltraGridColumn31.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn31.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn31.Header.VisiblePosition = 0
        UltraGridColumn31.Hidden = True
        UltraGridColumn31.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn31.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn31.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn31.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn32.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn32.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn32.Header.VisiblePosition = 1
        UltraGridColumn32.Hidden = True
        UltraGridColumn32.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn32.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn32.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn32.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn33.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn33.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn33.Header.VisiblePosition = 2
        UltraGridColumn33.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn33.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn33.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn33.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn34.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn34.DefaultCellValue = "Add"
        UltraGridColumn34.Header.VisiblePosition = 4
        UltraGridColumn34.NullText = ""
        UltraGridColumn34.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn34.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn34.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(22, 0)
        UltraGridColumn34.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn34.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn34.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
        UltraGridColumn35.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn35.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn35.Header.Caption = "Document Description"
        UltraGridColumn35.Header.VisiblePosition = 5
        UltraGridColumn35.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn35.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn35.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn35.RowLayoutColumnInfo.SpanY = 2
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35})
        UltraGridBand3.Header.Caption = ""
        UltraGridBand3.RowLayoutStyle = Infragistics.Win.UltraWinGrid.RowLayoutStyle.ColumnLayout
        Me.gridMissing.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.gridMissing.DisplayLayout.MaxBandDepth = 1
        Me.gridMissing.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.gridMissing.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.gridMissing.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.gridMissing.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridMissing.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.gridMissing.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Me.gridMissing.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.gridMissing.DisplayLayout.Override.MaxSelectedRows = 1
        Me.gridMissing.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridMissing.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Appearance59.BackColor = System.Drawing.Color.Black
        Appearance59.ForeColor = System.Drawing.Color.White
        Me.gridMissing.DisplayLayout.Override.SelectedRowAppearance = Appearance59
        Me.gridMissing.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridMissing.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridMissing.DisplayLayout.Override.SelectTypeGroupByRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridMissing.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridMissing.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridMissing.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        ValueList6.Key = "Recipient"
        ValueList6.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.gridMissing.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList6})
        Me.gridMissing.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridMissing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridMissing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridMissing.Location = New System.Drawing.Point(0, 60)
        Me.gridMissing.Name = "gridMissing"
        Me.gridMissing.Size = New System.Drawing.Size(565, 427)
        Me.gridMissing.TabIndex = 36
        Me.gridMissing.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'dtMissing
        '
        Me.dtMissing.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4})
        Me.dtMissing.TableName = "Missing"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "RecipientID"
        Me.DataColumn1.DataType = GetType(Long)
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "ResolutionID"
        Me.DataColumn2.DataType = GetType(Long)
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "LegalNoticeID"
        Me.DataColumn3.DataType = GetType(Long)
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "Source"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.cmdCreateAllLetters)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(565, 60)
        Me.Panel8.TabIndex = 30
        '
        'cmdCreateAllLetters
        '
        Appearance43.Image = CType(resources.GetObject("Appearance43.Image"), Object)
        Me.cmdCreateAllLetters.Appearance = Appearance43
        Me.cmdCreateAllLetters.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdCreateAllLetters.Location = New System.Drawing.Point(20, 12)
        Me.cmdCreateAllLetters.Name = "cmdCreateAllLetters"
        Me.cmdCreateAllLetters.Size = New System.Drawing.Size(168, 36)
        Me.cmdCreateAllLetters.TabIndex = 29
        Me.cmdCreateAllLetters.Text = "Create All Missing Letters"
        '
        'treeMain
        '
        Me.tbForm.SetContextMenuUltra(Me.treeMain, "LetterTree")
        Me.treeMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeMain.HideSelection = False
        Me.treeMain.ImageList = Me.imlTree
        Me.treeMain.Location = New System.Drawing.Point(0, 0)
        Me.treeMain.Name = "treeMain"
        Override1.SelectionType = Infragistics.Win.UltraWinTree.SelectType.None
        Me.treeMain.Override = Override1
        Me.treeMain.Size = New System.Drawing.Size(150, 493)
        Me.treeMain.TabIndex = 0
        '
        'tbForm
        '
        Me.tbForm.DesignerFlags = 0
        Me.tbForm.DockWithinContainer = Me
        Me.tbForm.DockWithinContainerBaseType = GetType(GarnoDor.Controls.Form)
        Me.tbForm.ShowFullMenusDelay = 500
        Me.tbForm.ShowShortcutsInToolTips = True
        Me.tbForm.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.OfficeXP
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.IsMainMenuBar = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1, PopupMenuTool2, PopupMenuTool3})
        UltraToolbar1.Text = "Letters Menu"
        UltraToolbar2.DockedColumn = 1
        UltraToolbar2.DockedRow = 1
        UltraToolbar2.FloatingSize = New System.Drawing.Size(311, 48)
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5, ButtonTool6, PopupMenuTool9})
        UltraToolbar2.Text = "Letters Tools"
        UltraToolbar3.DockedColumn = 0
        UltraToolbar3.DockedRow = 1
        ButtonTool41.InstanceProps.IsFirstInGroup = True
        UltraToolbar3.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool39, ButtonTool41, ButtonTool40})
        UltraToolbar3.Text = "Standard"
        Me.tbForm.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1, UltraToolbar2, UltraToolbar3})
        PopupMenuTool5.SharedPropsInternal.Caption = "File"
        ButtonTool8.InstanceProps.IsFirstInGroup = True
        ButtonTool9.InstanceProps.IsFirstInGroup = True
        PopupMenuTool5.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool8, ButtonTool9, ButtonTool37})
        Appearance44.Image = CType(resources.GetObject("Appearance44.Image"), Object)
        ButtonTool38.SharedPropsInternal.AppearancesSmall.Appearance = Appearance44
        ButtonTool38.SharedPropsInternal.Caption = "Save"
        ButtonTool38.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Appearance45.Image = CType(resources.GetObject("Appearance45.Image"), Object)
        ButtonTool66.SharedPropsInternal.AppearancesSmall.Appearance = Appearance45
        ButtonTool66.SharedPropsInternal.Caption = "Save && Close"
        ButtonTool66.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance46.Image = CType(resources.GetObject("Appearance46.Image"), Object)
        ButtonTool67.SharedPropsInternal.AppearancesSmall.Appearance = Appearance46
        ButtonTool67.SharedPropsInternal.Caption = "Print Preview"
        ButtonTool67.SharedPropsInternal.Enabled = False
        Appearance47.Image = CType(resources.GetObject("Appearance47.Image"), Object)
        ButtonTool68.SharedPropsInternal.AppearancesSmall.Appearance = Appearance47
        ButtonTool68.SharedPropsInternal.Caption = "Print"
        ButtonTool68.SharedPropsInternal.Enabled = False
        ButtonTool68.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Appearance48.Image = CType(resources.GetObject("Appearance48.Image"), Object)
        ButtonTool70.SharedPropsInternal.AppearancesSmall.Appearance = Appearance48
        ButtonTool70.SharedPropsInternal.Caption = "Settings..."
        ButtonTool70.SharedPropsInternal.Category = "Letter Actions"
        ButtonTool70.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        PopupMenuTool4.SharedPropsInternal.Caption = "Letter Tree"
        PopupMenuTool4.SharedPropsInternal.Category = "Letter Tree"
        PopupMenuTool4.SharedPropsInternal.Visible = False
        PopupMenuTool4.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool107, ButtonTool108, ButtonTool185})
        ButtonTool71.SharedPropsInternal.Caption = "Delete Letter"
        ButtonTool71.SharedPropsInternal.Category = "Letter Tree"
        ButtonTool71.SharedPropsInternal.Visible = False
        Appearance49.Image = CType(resources.GetObject("Appearance49.Image"), Object)
        PopupMenuTool10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance49
        PopupMenuTool10.SharedPropsInternal.Caption = "Actions"
        PopupMenuTool10.SharedPropsInternal.Category = "Letter Actions"
        PopupMenuTool10.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool60.InstanceProps.IsFirstInGroup = True
        ButtonTool61.InstanceProps.IsFirstInGroup = True
        ButtonTool54.InstanceProps.IsFirstInGroup = True
        PopupMenuTool10.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool60, ButtonTool73, ButtonTool61, ButtonTool58, ButtonTool54})
        Appearance50.Image = CType(resources.GetObject("Appearance50.Image"), Object)
        ButtonTool65.SharedPropsInternal.AppearancesSmall.Appearance = Appearance50
        ButtonTool65.SharedPropsInternal.Caption = "Next Item"
        ButtonTool65.SharedPropsInternal.Category = "Letter Actions"
        Appearance51.Image = CType(resources.GetObject("Appearance51.Image"), Object)
        ButtonTool64.SharedPropsInternal.AppearancesSmall.Appearance = Appearance51
        ButtonTool64.SharedPropsInternal.Caption = "Previous Item"
        ButtonTool64.SharedPropsInternal.Category = "Letter Actions"
        Appearance52.Image = CType(resources.GetObject("Appearance52.Image"), Object)
        ButtonTool63.SharedPropsInternal.AppearancesSmall.Appearance = Appearance52
        ButtonTool63.SharedPropsInternal.Caption = "Save Backup"
        ButtonTool63.SharedPropsInternal.Category = "Letter Actions"
        Appearance53.Image = CType(resources.GetObject("Appearance53.Image"), Object)
        ButtonTool62.SharedPropsInternal.AppearancesSmall.Appearance = Appearance53
        ButtonTool62.SharedPropsInternal.Caption = "Getting Started"
        ButtonTool62.SharedPropsInternal.Category = "Letter Actions"
        PopupMenuTool6.SharedPropsInternal.Caption = "View"
        ButtonTool43.InstanceProps.IsFirstInGroup = True
        PopupMenuTool6.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool43})
        Appearance54.Image = CType(resources.GetObject("Appearance54.Image"), Object)
        ButtonTool59.SharedPropsInternal.AppearancesSmall.Appearance = Appearance54
        ButtonTool59.SharedPropsInternal.Caption = "Refresh"
        ButtonTool59.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F5
        Appearance55.Image = CType(resources.GetObject("Appearance55.Image"), Object)
        ButtonTool72.SharedPropsInternal.AppearancesSmall.Appearance = Appearance55
        ButtonTool72.SharedPropsInternal.Caption = "Open Backup"
        ButtonTool72.SharedPropsInternal.Category = "Letter Actions"
        ButtonTool110.SharedPropsInternal.Caption = "Remove from Letter"
        ButtonTool110.SharedPropsInternal.Category = "Minutes Tree"
        ButtonTool106.SharedPropsInternal.Caption = "Add to Letter"
        ButtonTool106.SharedPropsInternal.Category = "Letter Tree"
        Appearance56.Image = CType(resources.GetObject("Appearance56.Image"), Object)
        ButtonTool69.SharedPropsInternal.AppearancesSmall.Appearance = Appearance56
        ButtonTool69.SharedPropsInternal.Caption = "Factory"
        ButtonTool69.SharedPropsInternal.Category = "Letter Actions"
        ButtonTool69.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool69.SharedPropsInternal.ToolTipText = "Letter Factory"
        Appearance57.Image = CType(resources.GetObject("Appearance57.Image"), Object)
        ButtonTool56.SharedPropsInternal.AppearancesSmall.Appearance = Appearance57
        ButtonTool56.SharedPropsInternal.Caption = "Missing"
        ButtonTool56.SharedPropsInternal.Category = "Letter Actions"
        ButtonTool56.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool56.SharedPropsInternal.ToolTipText = "Missing Letter Items"
        Appearance58.Image = CType(resources.GetObject("Appearance58.Image"), Object)
        ButtonTool57.SharedPropsInternal.AppearancesSmall.Appearance = Appearance58
        ButtonTool57.SharedPropsInternal.Caption = "Delete Cached Files"
        ButtonTool57.SharedPropsInternal.Category = "Letter Actions"
        ButtonTool55.SharedPropsInternal.Caption = "Reset Selected Letters"
        ButtonTool55.SharedPropsInternal.Category = "Letter Actions"
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool5, ButtonTool38, ButtonTool66, ButtonTool67, ButtonTool68, ButtonTool70, PopupMenuTool4, ButtonTool71, PopupMenuTool10, ButtonTool65, ButtonTool64, ButtonTool63, ButtonTool62, PopupMenuTool6, ButtonTool59, ButtonTool72, ButtonTool110, ButtonTool106, ButtonTool69, ButtonTool56, ButtonTool57, ButtonTool55})
        '
        'frmLetters_Fill_Panel
        '
        Me.frmLetters_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmLetters_Fill_Panel.Controls.Add(Me.pnlDetails)
        Me.frmLetters_Fill_Panel.Controls.Add(Me.splitTree)
        Me.frmLetters_Fill_Panel.Controls.Add(Me.pnlNavigator)
        Me.frmLetters_Fill_Panel.Controls.Add(Me.pnlFooter)
        Me.frmLetters_Fill_Panel.Controls.Add(Me.pnlHeader)
        Me.frmLetters_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmLetters_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmLetters_Fill_Panel.Location = New System.Drawing.Point(0, 50)
        Me.frmLetters_Fill_Panel.Name = "frmLetters_Fill_Panel"
        Me.frmLetters_Fill_Panel.Size = New System.Drawing.Size(729, 529)
        Me.frmLetters_Fill_Panel.TabIndex = 0
        '
        'pnlDetails
        '
        Me.pnlDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.pnlDetails.Controls.Add(Me.tabDetails)
        Me.pnlDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDetails.Location = New System.Drawing.Point(154, 24)
        Me.pnlDetails.Name = "pnlDetails"
        Me.pnlDetails.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlDetails.Size = New System.Drawing.Size(575, 493)
        Me.pnlDetails.TabIndex = 0
        '
        'tabDetails
        '
        Me.tabDetails.BackColorInternal = System.Drawing.Color.White
        Me.tabDetails.Controls.Add(Me.pgeShared)
        Me.tabDetails.Controls.Add(Me.pgeLetter)
        Me.tabDetails.Controls.Add(Me.pgeFactory)
        Me.tabDetails.Controls.Add(Me.pgeResolution)
        Me.tabDetails.Controls.Add(Me.pgeMissing)
        Me.tabDetails.Controls.Add(Me.pgeStart)
        Me.tabDetails.Controls.Add(Me.pgeLegalNotice)
        Me.tabDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabDetails.Location = New System.Drawing.Point(1, 1)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.SharedControls.AddRange(New System.Windows.Forms.Control() {Me.lblMeetingCancelledAlert, Me.lblDetailError, Me.pnlDetailsHeading})
        Me.tabDetails.SharedControlsPage = Me.pgeShared
        Me.tabDetails.Size = New System.Drawing.Size(573, 491)
        Me.tabDetails.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2010Ribbon
        Me.tabDetails.TabIndex = 4
        Me.tabDetails.TabPageMargins.Bottom = 0
        Me.tabDetails.TabPageMargins.Left = 4
        Me.tabDetails.TabPageMargins.Right = 4
        Me.tabDetails.TabPageMargins.Top = 4
        UltraTab1.Key = "Factory"
        UltraTab1.TabPage = Me.pgeFactory
        UltraTab1.Text = "Factory"
        UltraTab2.Key = "Start"
        UltraTab2.TabPage = Me.pgeStart
        UltraTab2.Text = "Start"
        UltraTab3.Key = "Resolution"
        UltraTab3.TabPage = Me.pgeResolution
        UltraTab3.Text = "Resolution"
        UltraTab4.Key = "LegalNotice"
        UltraTab4.TabPage = Me.pgeLegalNotice
        UltraTab4.Text = "Legal Notice"
        UltraTab5.Key = "Letter"
        UltraTab5.TabPage = Me.pgeLetter
        UltraTab5.Text = "Letter"
        UltraTab6.Key = "Missing"
        UltraTab6.TabPage = Me.pgeMissing
        UltraTab6.Text = "Missing Letter Items"
        Me.tabDetails.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6})
        Me.tabDetails.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'pgeShared
        '
        Me.pgeShared.Controls.Add(Me.lblMeetingCancelledAlert)
        Me.pgeShared.Controls.Add(Me.lblDetailError)
        Me.pgeShared.Controls.Add(Me.pnlDetailsHeading)
        Me.pgeShared.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeShared.Name = "pgeShared"
        Me.pgeShared.Size = New System.Drawing.Size(565, 487)
        '
        'splitTree
        '
        Me.splitTree.BackColor = System.Drawing.SystemColors.Control
        Me.splitTree.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.splitTree.Location = New System.Drawing.Point(150, 24)
        Me.splitTree.Name = "splitTree"
        Me.splitTree.Size = New System.Drawing.Size(4, 493)
        Me.splitTree.TabIndex = 3
        Me.splitTree.TabStop = False
        '
        'pnlNavigator
        '
        Me.pnlNavigator.Controls.Add(Me.treeMain)
        Me.pnlNavigator.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlNavigator.Location = New System.Drawing.Point(0, 24)
        Me.pnlNavigator.Name = "pnlNavigator"
        Me.pnlNavigator.Size = New System.Drawing.Size(150, 493)
        Me.pnlNavigator.TabIndex = 5
        '
        'pnlFooter
        '
        Me.pnlFooter.Controls.Add(Me.cmdClose)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 517)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(729, 12)
        Me.pnlFooter.TabIndex = 2
        Me.pnlFooter.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(428, 0)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(88, 16)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "Close [Hidden]"
        Me.cmdClose.Visible = False
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.lblHeading)
        Me.pnlHeader.Controls.Add(Me.cmdNextMeeting)
        Me.pnlHeader.Controls.Add(Me.cmdPreviousMeeting)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(729, 24)
        Me.pnlHeader.TabIndex = 1
        '
        'lblHeading
        '
        Appearance64.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(195, Byte), Integer))
        Appearance64.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Appearance64.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance64.FontData.BoldAsString = "True"
        Appearance64.FontData.Name = "Verdana"
        Appearance64.FontData.SizeInPoints = 10.0!
        Appearance64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(56, Byte), Integer))
        Appearance64.TextHAlignAsString = "Center"
        Appearance64.TextVAlignAsString = "Middle"
        Me.lblHeading.Appearance = Appearance64
        Me.lblHeading.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeading.Location = New System.Drawing.Point(36, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(657, 24)
        Me.lblHeading.TabIndex = 1
        Me.lblHeading.Text = "Letter Factory"
        Me.tipMain.SetToolTip(Me.lblHeading, "Double-Click to open the Meeting List")
        '
        'cmdNextMeeting
        '
        Me.cmdNextMeeting.AcceptsFocus = False
        Appearance60.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(195, Byte), Integer))
        Appearance60.Image = CType(resources.GetObject("Appearance60.Image"), Object)
        Appearance60.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance60.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.cmdNextMeeting.Appearance = Appearance60
        Me.cmdNextMeeting.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdNextMeeting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdNextMeeting.Dock = System.Windows.Forms.DockStyle.Right
        Appearance61.Image = CType(resources.GetObject("Appearance61.Image"), Object)
        Me.cmdNextMeeting.HotTrackAppearance = Appearance61
        Me.cmdNextMeeting.Location = New System.Drawing.Point(693, 0)
        Me.cmdNextMeeting.Name = "cmdNextMeeting"
        Me.cmdNextMeeting.ShowFocusRect = False
        Me.cmdNextMeeting.ShowOutline = False
        Me.cmdNextMeeting.Size = New System.Drawing.Size(36, 24)
        Me.cmdNextMeeting.TabIndex = 2
        Me.tipMain.SetToolTip(Me.cmdNextMeeting, "Next Meeting")
        Me.cmdNextMeeting.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.cmdNextMeeting.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.cmdNextMeeting.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdPreviousMeeting
        '
        Me.cmdPreviousMeeting.AcceptsFocus = False
        Appearance62.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(195, Byte), Integer))
        Appearance62.Image = CType(resources.GetObject("Appearance62.Image"), Object)
        Appearance62.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance62.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.cmdPreviousMeeting.Appearance = Appearance62
        Me.cmdPreviousMeeting.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdPreviousMeeting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPreviousMeeting.Dock = System.Windows.Forms.DockStyle.Left
        Appearance63.Image = CType(resources.GetObject("Appearance63.Image"), Object)
        Me.cmdPreviousMeeting.HotTrackAppearance = Appearance63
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
        '
        '_frmLetters_Toolbars_Dock_Area_Left
        '
        Me._frmLetters_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmLetters_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmLetters_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmLetters_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmLetters_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 50)
        Me._frmLetters_Toolbars_Dock_Area_Left.Name = "_frmLetters_Toolbars_Dock_Area_Left"
        Me._frmLetters_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 529)
        Me._frmLetters_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmLetters_Toolbars_Dock_Area_Right
        '
        Me._frmLetters_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmLetters_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmLetters_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmLetters_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmLetters_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(729, 50)
        Me._frmLetters_Toolbars_Dock_Area_Right.Name = "_frmLetters_Toolbars_Dock_Area_Right"
        Me._frmLetters_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 529)
        Me._frmLetters_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmLetters_Toolbars_Dock_Area_Top
        '
        Me._frmLetters_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmLetters_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmLetters_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmLetters_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmLetters_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmLetters_Toolbars_Dock_Area_Top.Name = "_frmLetters_Toolbars_Dock_Area_Top"
        Me._frmLetters_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(729, 50)
        Me._frmLetters_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmLetters_Toolbars_Dock_Area_Bottom
        '
        Me._frmLetters_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmLetters_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmLetters_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmLetters_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmLetters_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 579)
        Me._frmLetters_Toolbars_Dock_Area_Bottom.Name = "_frmLetters_Toolbars_Dock_Area_Bottom"
        Me._frmLetters_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(729, 0)
        Me._frmLetters_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'dlgSave
        '
        Me.dlgSave.DefaultExt = "xml"
        Me.dlgSave.Filter = "XML Datasets|*.xml|All files|*.*"
        Me.dlgSave.Title = "Save Backup Copy"
        '
        'dlgOpen
        '
        Me.dlgOpen.DefaultExt = "xml"
        Me.dlgOpen.Filter = "XML Datasets|*.xml|All files|*.*"
        Me.dlgOpen.Title = "Open Backup Copy"
        '
        'layoutLetterInfo
        '
        Me.layoutLetterInfo.ContainerControl = Me.pnlLetterInfo
        Me.layoutLetterInfo.ExpandToFitWidth = True
        '
        'dsMissing
        '
        Me.dsMissing.DataSetName = "NewDataSet"
        Me.dsMissing.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsMissing.Tables.AddRange(New System.Data.DataTable() {Me.dtMissing})
        '
        'frmLetters
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(729, 579)
        Me.Controls.Add(Me.frmLetters_Fill_Panel)
        Me.Controls.Add(Me._frmLetters_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmLetters_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmLetters_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmLetters_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(569, 441)
        Me.Name = "frmLetters"
        Me.Text = "Letter Factory"
        Me.pgeFactory.ResumeLayout(False)
        CType(Me.gridLetters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFactoryCommands.ResumeLayout(False)
        Me.grpSelect.ResumeLayout(False)
        Me.pgeStart.ResumeLayout(False)
        Me.pgeResolution.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.txtResolutionAddRecipient, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.pnlResolutionInfo.ResumeLayout(False)
        Me.pgeLegalNotice.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.txtLegalNoticeAddRecipient, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.pnlLegalNoticeInfo.ResumeLayout(False)
        Me.pgeLetter.ResumeLayout(False)
        CType(Me.gridLetterItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.pnlLetterInfo.ResumeLayout(False)
        Me.pnlLetterInfo.PerformLayout()
        CType(Me.chkSignOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSendEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSendMail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddressee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDetailsHeading.ResumeLayout(False)
        Me.pnlDetailsTile.ResumeLayout(False)
        Me.pgeMissing.ResumeLayout(False)
        CType(Me.gridMissing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtMissing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        CType(Me.treeMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmLetters_Fill_Panel.ResumeLayout(False)
        Me.pnlDetails.ResumeLayout(False)
        CType(Me.tabDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDetails.ResumeLayout(False)
        Me.pgeShared.ResumeLayout(False)
        Me.pnlNavigator.ResumeLayout(False)
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        CType(Me.layoutLetterInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsMissing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents tbForm As GarnoDor.Controls.ToolBarsManager
    Friend WithEvents frmLetters_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmLetters_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
