Imports NUnit.Framework

''' <summary>
''' The legislation lists and editors (categories, save reasons, file types, organization group types, vote
''' pass bases, vote terms and results, terms, public hearings, legal notices and their types) opened from
''' the main window's commands, against the stand-in server (ClientSession): New on a list opens the editor,
''' OK saves through the data layer, and a fresh request to the server reads the record back; then the rules
''' the editors check. Needs a display (Xvfb) and the stand-in server.
''' </summary>
<TestFixture>
Public Class LegislationFormsTests
    Inherits ClientSessionFixture

    <SetUp>
    Public Sub WatchForMessages()
        StartMessageWatch()
    End Sub

    <Test>
    Public Sub NewCategoryFromTheListIsSavedOnTheServer()
        Main.App.OpenResolutionCategoryList()
        Dim frmList = OpenedForm(Of frmResolutionCategoryList)()
        ClickTool(frmList, frmList.tbForm, "ResolutionCategoryNew")
        Dim frm = OpenedForm(Of frmResolutionCategory)()
        Dim sName = "Category " & Guid.NewGuid.ToString("N")
        frm.txtResolutionCategoryName.Text = sName
        frm.chkCreatePublicHearing.Checked = True
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        Dim oListed = frmList.dsMain.ResolutionCategory.Select("ResolutionCategoryName = " & M2Common.Util.Quote(sName))
        Assert.AreEqual(1, oListed.Length, "The list shows the saved category.")
        Dim oSaved = Main.Data.ResolutionCategoryGet(CInt(oListed(0)("ResolutionCategoryID"))).ResolutionCategory(0)
        Assert.AreEqual(sName, oSaved.ResolutionCategoryName)
        Assert.IsTrue(oSaved.CreatePublicHearing)
    End Sub

    <Test>
    Public Sub NewSaveReasonFromTheListIsSavedOnTheServer()
        Main.App.OpenResolutionSaveReasonList()
        Dim frmList = OpenedForm(Of frmResolutionSaveReasonList)()
        ClickTool(frmList, frmList.tbForm, "ResolutionSaveReasonNew")
        Dim frm = OpenedForm(Of frmResolutionSaveReason)()
        Dim sName = "Reason " & Guid.NewGuid.ToString("N")
        frm.txtResolutionSaveReasonName.Text = sName
        frm.txtDefaultText.Text = "Changed as asked"
        frm.chkResetApprovals.Checked = True
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        Dim oListed = frmList.dsMain.ResolutionSaveReason.Select("ResolutionSaveReasonName = " & M2Common.Util.Quote(sName))
        Assert.AreEqual(1, oListed.Length, "The list shows the saved reason.")
        Dim oSaved = Main.Data.ResolutionSaveReasonGet(CInt(oListed(0)("ResolutionSaveReasonID"))).ResolutionSaveReason(0)
        Assert.AreEqual("Changed as asked", oSaved.DefaultText)
        Assert.IsTrue(oSaved.ResetApprovals)
    End Sub

    <Test>
    Public Sub NewFileTypeFromTheListNeedsItsNumberingAndPrintout()
        Main.App.OpenLegiFileTypeList()
        Dim frmList = OpenedForm(Of frmLegiFileTypeList)()
        ClickTool(frmList, frmList.tbForm, "LegiFileTypeNew")
        Dim frm = OpenedForm(Of frmLegiFileType)()
        Assert.AreEqual("", frm.txtLegiFileTypeName.Text, "New opens a blank file type (the server's new type).")
        Dim sName = "File type " & Guid.NewGuid.ToString("N")
        frm.txtLegiFileTypeName.Text = sName
        frm.txtPluralName.Text = sName & "s"
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsFalse(frm.IsDisposed, "Without its numbering and printout template the type is not saved.")
        Assert.AreNotEqual("", frm.ErrorProvider.GetError(frm.cboPrintoutTemplate))
        Assert.AreEqual(0, Main.Data.LegiFileTypeGet().LegiFileType.Select("LegiFileTypeName = " & M2Common.Util.Quote(sName)).Length)
    End Sub

    <Test>
    Public Sub NewFileTypeStartsOnAResetPolicyOfTheList()
        Main.App.OpenLegiFileTypeList()
        Dim frmList = OpenedForm(Of frmLegiFileTypeList)()
        ClickTool(frmList, frmList.tbForm, "LegiFileTypeNew")
        Dim frm = OpenedForm(Of frmLegiFileType)()
        Assert.IsNotNull(frm.cboFormalNumResetPolicy.SelectedItem, "The new type's numbering resets on a policy of the list.")

        ' A policy not in the list (a type saved without one reads 0) is named in the refusal.
        frm.cboFormalNumResetPolicy.Value = 0
        frm.cmdOK.PerformClick()
        ClientSession.AssertRefused(frm, frm.cboFormalNumResetPolicy, "0 is not in the Reset Policy list.")
    End Sub

    <Test>
    Public Sub NewFileTypeFromTheListIsSavedOnTheServer()
        ' The printout is the supplied one (a new agency has no other): the legislative file printout the server ships.
        Dim iTemplateID = CInt(MinuteTraqData.DefaultTemplateFromType(M2Common.TemplateType.ResolutionPrintout))
        Main.App.OpenLegiFileTypeList()
        Dim frmList = OpenedForm(Of frmLegiFileTypeList)()
        ClickTool(frmList, frmList.tbForm, "LegiFileTypeNew")
        Dim frm = OpenedForm(Of frmLegiFileType)()
        Dim sName = "File type " & Guid.NewGuid.ToString("N")
        frm.txtLegiFileTypeName.Text = sName
        frm.txtPluralName.Text = sName & "s"
        frm.txtNumPrefix.Text = "ORD"
        frm.cboFormalNumResetPolicy.SelectedValue = CInt(M2Common.FormalNumberResetPolicyX.Yearly)
        frm.cboFullNumFormat.Value = "{PRE}-{DATE}-{NUM}"
        frm.cboPrintoutTemplate.SelectedValue = iTemplateID
        frm.chkRequireSponsor.Checked = True
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        Dim oListed = frmList.dsMain.LegiFileType.Select("LegiFileTypeName = " & M2Common.Util.Quote(sName))
        Assert.AreEqual(1, oListed.Length, "The list shows the saved type.")
        ' Reopened, the editor asks the server for the type afresh (GET /api/MeetingDocType/{id}).
        Main.App.OpenLegiFileType(CInt(oListed(0)("LegiFileTypeID")))
        frm = OpenedForm(Of frmLegiFileType)()
        Assert.AreEqual(sName & "s", frm.txtPluralName.Text)
        Assert.AreEqual("ORD", frm.txtNumPrefix.Text)
        Assert.AreEqual(CInt(M2Common.FormalNumberResetPolicyX.Yearly), CInt(frm.cboFormalNumResetPolicy.SelectedValue))
        Assert.AreEqual("{PRE}-{DATE}-{NUM}", CStr(frm.cboFullNumFormat.Value))
        Assert.AreEqual(iTemplateID, CInt(frm.cboPrintoutTemplate.SelectedValue))
        Assert.IsTrue(frm.chkRequireSponsor.Checked)
    End Sub

    ''' <summary>
    ''' A number format typed in (not one of the list's) is checked against the reset policy and stored; a reset
    ''' policy changed later, once confirmed, is saved and the server reformats the numbers of the type's files.
    ''' </summary>
    <Test>
    Public Sub TypedNumberFormatIsStoredAndAChangedResetPolicyReformatsTheNumbers()
        Main.App.OpenLegiFileTypeList()
        Dim frmList = OpenedForm(Of frmLegiFileTypeList)()
        ClickTool(frmList, frmList.tbForm, "LegiFileTypeNew")
        Dim frm = OpenedForm(Of frmLegiFileType)()
        Dim sName = UniqueName("File type")
        frm.txtLegiFileTypeName.Text = sName
        frm.txtPluralName.Text = sName & "s"
        frm.txtNumPrefix.Text = "ORD"
        frm.cboPrintoutTemplate.SelectedValue = CInt(MinuteTraqData.DefaultTemplateFromType(M2Common.TemplateType.ResolutionPrintout))
        frm.cboFullNumFormat.Text = "{PRE}-{NUM}"
        frm.cmdOK.PerformClick()
        AssertRefused(frm, frm.cboFullNumFormat, "Formal number must contain the year and number.")
        frm.cboFullNumFormat.Text = "{PRE}-{NUM}/{YEAR:yy}"
        frm.cmdOK.PerformClick()
        DoEvents()
        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        Dim oType = Main.Data.LegiFileTypeGet().LegiFileType.Single(Function(t) t.LegiFileTypeName = sName)
        Assert.AreEqual("{PRE}-{NUM}/{YEAR:yy}", oType.FullNumFormat)

        ' A file of the type numbered 7 on 3/5/2031; the type then resets monthly, with the month in its format.
        Dim ds As New M2Common.DB
        Dim oFile = ds.Resolution.NewResolutionRow
        oFile.LegiFileTypeID = oType.LegiFileTypeID
        oFile.ResolutionNumDate = #3/5/2031#
        oFile.ResolutionNum = 2031000000000000007L
        oFile.ResolutionNumFormatted = "ORD-7/31"
        ds.Resolution.AddResolutionRow(oFile)
        Dim iFile = Main.Data.ResolutionUpdate(ds).Resolution(0).ResolutionID
        Main.App.OpenLegiFileType(oType.LegiFileTypeID)
        frm = OpenedForm(Of frmLegiFileType)()
        OnMessageBox(Sub(m) m.DialogResult = DialogResult.Yes) ' the warning that the numbers will be reformatted
        frm.cboFormalNumResetPolicy.Text = "Monthly"
        frm.cboFullNumFormat.Text = "{PRE}-{DATE:yyMM}-{NUM}"
        frm.cmdOK.PerformClick()
        DoEvents()
        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        Dim oSaved = Main.Data.ResolutionGet(iFile).Resolution.FindByResolutionID(iFile)
        Assert.AreEqual(2031030000000000007L, oSaved.ResolutionNum, "The number is packed with the month it was given in.")
        Assert.AreEqual("ORD-3103-7", oSaved.ResolutionNumFormatted)
    End Sub

    ''' <summary>Lookup values typed into the add row of a lookup field's values (empty, then below the first row of
    ''' two: Mono's binding manager held the click at the last row, whose value the typing replaced) are saved with the type.</summary>
    <Test>
    Public Sub LookupValueAddedThroughTheValuesGridsAddRowIsSavedWithTheType()
        Dim iType = NewLegiFileType()
        Dim frm As frmLegiFileType = Nothing
        Dim Add = Sub(sName As String)
                      Dim oView = frm.gridLegiLookup.Controls.OfType(Of DataGridView).Single
                      ClickCell(frm.gridLegiLookup, oView.NewRowIndex, "Name")
                      frm.gridLegiLookup.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                      oView.EditingControl.Text = sName
                  End Sub
        Dim Reopen = Sub()
                         Main.App.OpenLegiFileType(iType)
                         frm = OpenedForm(Of frmLegiFileType)()
                         frm.txtUserLookup1Label.Controls.OfType(Of Button).Single.PerformClick() ' the field's values
                     End Sub
        Dim Save = Sub()
                       frm.cmdOK.Focus() ' the press gives it the focus
                       frm.cmdOK.PerformClick()
                       DoEvents()
                       Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
                   End Sub
        Main.App.OpenLegiFileType(iType)
        frm = OpenedForm(Of frmLegiFileType)()
        frm.txtPluralName.Text = "Ordinances"
        frm.chkUserLookup1Label.Checked = True
        frm.txtUserLookup1Label.Text = "Ward"
        frm.txtUserLookup1Label.Controls.OfType(Of Button).Single.PerformClick()
        Add("North Ward")
        Add("South Ward")
        Save()

        Reopen()
        Add("East Ward")
        Save()

        Reopen()
        Assert.AreEqual({"North Ward", "South Ward", "East Ward"}, frm.gridLegiLookup.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CStr(r.Cells("Name").Value)).ToArray())
    End Sub

    <Test>
    Public Sub NewOrganizationGroupTypeFromTheListIsSavedOnTheServer()
        Main.App.OpenOrgGroupTypeList()
        Dim frmList = OpenedForm(Of frmOrgGroupTypeList)()
        ClickTool(frmList, frmList.tbForm, "OrgGroupTypeNew")
        Dim frm = OpenedForm(Of frmOrgGroupType)()
        Dim sName = "Group type " & Guid.NewGuid.ToString("N")
        frm.txtOrgGroupTypeName.Text = sName
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        Dim oListed = frmList.dsMain.OrgGroupType.Select("OrgGroupTypeName = " & M2Common.Util.Quote(sName))
        Assert.AreEqual(1, oListed.Length, "The list shows the saved type.")
        Assert.AreEqual(1, Main.Data.OrgGroupTypeGet().OrgGroupType.Select("OrgGroupTypeName = " & M2Common.Util.Quote(sName)).Length)
    End Sub

    <Test>
    Public Sub NewVotePassBasisFromTheListIsSavedOnTheServer()
        Main.App.OpenVotePassBasisList()
        Dim frmList = OpenedForm(Of frmVotePassBasisList)()
        ClickTool(frmList, frmList.tbForm, "VotePassBasisNew")
        Dim frm = OpenedForm(Of frmVotePassBasis)()
        Dim sName = "Two thirds " & Guid.NewGuid.ToString("N")
        frm.txtName.Text = sName
        frm.txtPassPercent.Value = 66
        frm.cboCountMembers.SelectedIndex = 0
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        Dim oListed = frmList.dsMain.VotePassBasis.Select("Name = " & M2Common.Util.Quote(sName))
        Assert.AreEqual(1, oListed.Length, "The list shows the saved basis.")
        Dim iID = CInt(oListed(0)("VotePassBasisID"))
        Assert.AreEqual(66, CInt(Main.Data.VotePassBasisGet(iID).VotePassBasis.FindByVotePassBasisID(iID).PassPercent))
    End Sub

    <Test>
    Public Sub NewLegalNoticeTypeFromTheListIsSavedOnTheServer()
        Main.App.OpenLegalNoticeTypeList()
        Dim frmList = OpenedForm(Of frmLegalNoticeTypeList)()
        ClickTool(frmList, frmList.tbForm, "LegalNoticeTypeNew")
        Dim frm = OpenedForm(Of frmLegalNoticeType)()
        Dim sName = "Notice type " & Guid.NewGuid.ToString("N")
        frm.txtLegalNoticeTypeName.Text = sName
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        Dim oListed = frmList.dsMain.LegalNoticeType.Select("LegalNoticeTypeName = " & M2Common.Util.Quote(sName))
        Assert.AreEqual(1, oListed.Length, "The list shows the saved type.")
        Dim iID = CInt(oListed(0)("LegalNoticeTypeID"))
        Assert.AreEqual(sName, Main.Data.LegalNoticeTypeGet(iID).LegalNoticeType.FindByLegalNoticeTypeID(iID).LegalNoticeTypeName)
    End Sub

    <Test>
    Public Sub NewLegalNoticeFromTheListIsSavedOnTheServer()
        Dim iTypeID = NewLegalNoticeType()
        Main.App.OpenLegalNoticeList()
        Dim frmList = OpenedForm(Of frmLegalNoticeList)()
        ClickTool(frmList, frmList.tbForm, "LegalNoticeNew")
        Dim frm = OpenedForm(Of frmLegalNotice)()
        Dim sTitle = "Notice " & Guid.NewGuid.ToString("N")
        frm.txtShortTitle.Text = sTitle
        frm.cboLegalNoticeTypeID.SelectedValue = iTypeID
        frm.cboLegalNoticeStatusID.SelectedIndex = 0
        frm.txtPublish.Value = Today.AddDays(7)
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        Dim oListed = frmList.dsMain.LegalNotice.Select("ShortTitle = " & M2Common.Util.Quote(sTitle))
        Assert.AreEqual(1, oListed.Length, "The list shows the saved notice.")
        Dim iID = CInt(oListed(0)("LegalNoticeID"))
        Dim oSaved = Main.Data.LegalNoticeGet(CLng(iID)).LegalNotice.FindByLegalNoticeID(iID)
        Assert.AreEqual(iTypeID, oSaved.LegalNoticeTypeID)
        Assert.AreEqual(Today.AddDays(7), oSaved.Publish.Date)
    End Sub

    ''' <summary>
    ''' A new session's list shows the notices of the server; one saved with its date typed in (the box not left) keeps
    ''' that date and closes untouched without asking.
    ''' </summary>
    <Test>
    Public Sub LegalNoticesListOfANewSessionShowsTheServersNoticesWhichCloseUntouchedWithoutAsking()
        Dim iTypeID = NewLegalNoticeType()
        Main.App.OpenLegalNotice(0)
        Dim frm = OpenedForm(Of frmLegalNotice)()
        Dim sTitle = "Notice " & Guid.NewGuid.ToString("N")
        frm.txtShortTitle.Text = sTitle
        frm.cboLegalNoticeTypeID.SelectedValue = iTypeID
        frm.cboLegalNoticeStatusID.SelectedIndex = 0
        frm.txtPublish.Text = "12/22/2026"
        frm.cmdOK.PerformClick()
        ClickMainTool("FileDisconnect")
        Main.App.ConnectTo(False, ClientSession.Server, "master", 100000, "admin", "admin")

        Main.App.OpenLegalNoticeList()
        Dim frmList = OpenedForm(Of frmLegalNoticeList)()
        Dim oListed = frmList.dsMain.LegalNotice.Select("ShortTitle = " & M2Common.Util.Quote(sTitle))
        Assert.AreEqual(1, oListed.Length, "The list shows the notice on the server.")
        Main.App.OpenLegalNotice(CInt(oListed(0)("LegalNoticeID")))
        frm = OpenedForm(Of frmLegalNotice)()
        Assert.AreEqual(#12/22/2026#, frm.txtPublish.ValueDateTime)
        frm.Close()
        ClientSession.DoEvents()
        Assert.IsTrue(frm.IsDisposed, "The untouched notice closes without asking.")
    End Sub

    ''' <summary>A notice saved with no Publish date is refused at the date, as at its other required fields, and not stored.</summary>
    <Test>
    Public Sub LegalNoticeWithNoPublishDateIsRefusedAndNotStored()
        Dim iTypeID = NewLegalNoticeType()
        Main.App.OpenLegalNotice(0)
        Dim frm = OpenedForm(Of frmLegalNotice)()
        Dim sTitle = UniqueName("Notice")
        frm.txtShortTitle.Text = sTitle
        frm.cboLegalNoticeTypeID.SelectedValue = iTypeID
        frm.cboLegalNoticeStatusID.SelectedIndex = 0
        frm.cmdOK.PerformClick()

        AssertRefused(frm, frm.txtPublish, "Required Field")
        Assert.AreEqual(0, Main.Data.LegalNoticeFind(sTitle, "", Nothing, Nothing, "", 0, "").LegalNotice.Count, "Nothing is stored.")
    End Sub

    <Test>
    Public Sub NewPublicHearingFromTheListIsSavedOnTheServer()
        Main.App.OpenPublicHearingList()
        Dim frmList = OpenedForm(Of frmPublicHearingList)()
        ClickTool(frmList, frmList.tbForm, "PublicHearingNew")
        Dim frm = OpenedForm(Of frmPublicHearing)()
        Dim sTitle = "Hearing " & Guid.NewGuid.ToString("N")
        frm.txtShortTitle.Text = sTitle
        frm.txtTitle.Text = "On the " & sTitle
        frm.cboMeetingID.SelectedIndex = 0
        frm.cboPublicHearingStatusID.SelectedIndex = 0
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        Dim oListed = frmList.dsMain.PublicHearing.Select("ShortTitle = " & M2Common.Util.Quote(sTitle))
        Assert.AreEqual(1, oListed.Length, "The list shows the saved hearing.")
        Dim iID = CInt(oListed(0)("PublicHearingID"))
        Dim oSaved = Main.Data.PublicHearingGet(iID, Nothing, Nothing, Nothing, 0).PublicHearing.FindByPublicHearingID(iID)
        Assert.AreEqual("On the " & sTitle, oSaved.Title)
        Assert.IsFalse(oSaved.IsMeetingIDNull, "The hearing is held at the chosen meeting.")
    End Sub

    <Test>
    Public Sub RenamedVoteTermIsSavedOnTheServer()
        Main.App.OpenVoteTerms()
        Dim frm = OpenedForm(Of frmVoteList)()
        Dim iVoteID = frm.dsMain.Vote(0).VoteID
        Dim sOldName = frm.dsMain.Vote(0).VoteName
        Dim sName = "Term " & Guid.NewGuid.ToString("N")
        Try
            frm.dsMain.Vote(0).VoteName = sName
            ClickTool(frm, frm.tbForm, "FileSave")

            Assert.AreEqual(sName, Main.Data.StartupDataGet().Vote.FindByVoteID(iVoteID).VoteName)
        Finally
            ' The terms are the program's own words for the votes: the old one goes back.
            Dim ds As New M2Common.DB
            ds.Merge(Main.Data.Cache.Vote)
            ds.Vote.FindByVoteID(iVoteID).VoteName = sOldName
            Main.Data.VoteTermUpdate(CType(ds.GetChanges, M2Common.DB))
        End Try
    End Sub

    <Test>
    Public Sub VoteTermsMayNotRepeatAName()
        Main.App.OpenVoteTerms()
        Dim frm = OpenedForm(Of frmVoteList)()
        Dim sMessage As String = Nothing
        OnMessageBox(Sub(f)
                         sMessage = f.Text
                         f.Close()
                     End Sub)
        frm.dsMain.Vote(1).VoteName = frm.dsMain.Vote(0).VoteName

        Assert.AreEqual(MsgBoxResult.Cancel, frm.SaveRecord(False))
        Assert.AreEqual("Vote Terms", sMessage, "The repeated name is named in a message.")
        Assert.AreNotEqual(Main.Data.StartupDataGet().Vote.FindByVoteID(frm.dsMain.Vote(1).VoteID).VoteName, frm.dsMain.Vote(0).VoteName)
    End Sub

    <Test>
    Public Sub AddedVoteResultIsSavedOnTheServer()
        Main.App.OpenVoteResult()
        Dim frm = OpenedForm(Of frmVoteResults)()
        ClickTool(frm, frm.tbForm, "VoteResultAdd")
        Dim oAdded = frm.dsMain.VoteResult.Select(Nothing, Nothing, DataViewRowState.Added)
        Assert.AreEqual(1, oAdded.Length, "Add puts a new row in the list.")
        Dim sName = "Carried " & Guid.NewGuid.ToString("N")
        oAdded(0)("VoteResultName") = sName
        oAdded(0)("Successful") = True
        ClickTool(frm, frm.tbForm, "FileSave")

        Dim oSaved = Main.Data.VoteResultGet().VoteResult.Select("VoteResultName = " & M2Common.Util.Quote(sName))
        Assert.AreEqual(1, oSaved.Length)
        Assert.IsTrue(CBool(oSaved(0)("Successful")))
        Assert.AreEqual(CInt(M2Common.MinutesItemType.Resolution), CInt(oSaved(0)("MinutesItemTypeID")), "The result is one of the item type chosen above the list.")
    End Sub

    <Test>
    Public Sub ChangedTermIsSavedOnTheServerAndUsedByTheProgram()
        ' Lists > Terms lists each of the program's terms (with its default until the agency saves its own).
        ClientSession.ClickMainTool("ListsTerms")
        Dim frm = OpenedForm(Of frmTerminology)()
        Dim sValue = "Watch " & Guid.NewGuid.ToString("N").Substring(0, 8)
        frm.dsMain.Terminology.Single(Function(r) r.TerminologyName = "Web Portal Video Link").Value = sValue
        ClickTool(frm, frm.tbForm, "FileSave")

        Assert.AreEqual(sValue, Main.App.Terminology.WebPortalVideoLink, "The program uses the agency's term.")
        Assert.AreEqual(sValue, Main.Data.StartupDataGet().Terminology.Single(Function(r) r.TerminologyName = "Web Portal Video Link").Value)
    End Sub

    <Test>
    Public Sub CategoryNeedsAUniqueName()
        Dim sName = "Category " & Guid.NewGuid.ToString("N")
        Main.App.OpenResolutionCategory(0)
        Dim frm = OpenedForm(Of frmResolutionCategory)()
        frm.txtResolutionCategoryName.Text = sName
        Assert.AreEqual(MsgBoxResult.Yes, frm.SaveRecord(False))

        frm.OpenRecord(0)
        Assert.AreEqual(MsgBoxResult.Cancel, frm.SaveRecord(False), "A name is required.")
        frm.txtResolutionCategoryName.Text = sName
        Assert.AreEqual(MsgBoxResult.Cancel, frm.SaveRecord(False), "The name is taken.")
        Assert.AreEqual(1, Main.Data.ResolutionCategoryGet().ResolutionCategory.Select("ResolutionCategoryName = " & M2Common.Util.Quote(sName)).Length)
    End Sub

#Region "Helpers"

    ''' <summary>A legal notice type saved on the server through the data layer (a notice needs one).</summary>
    Friend Shared Function NewLegalNoticeType() As Integer
        Dim ds As New M2Common.DB
        Dim oType = ds.LegalNoticeType.NewLegalNoticeTypeRow
        oType.LegalNoticeTypeName = "Notice type " & Guid.NewGuid.ToString("N")
        oType.Inactive = False
        ds.LegalNoticeType.AddLegalNoticeTypeRow(oType)
        Return Main.Data.LegalNoticeTypeUpdate(ds).LegalNoticeType(0).LegalNoticeTypeID
    End Function

#End Region

    ''' <summary>The type's editor, its first lookup field named Ward, the field's values grid in view and its add row clicked (real X input).</summary>
    Private Function LookupValuesAddRowClicked(iType As Short) As frmLegiFileType
        Main.App.OpenLegiFileType(iType)
        Dim frm = OpenedForm(Of frmLegiFileType)()
        frm.txtPluralName.Text = "Ordinances"
        frm.chkUserLookup1Label.Checked = True
        frm.txtUserLookup1Label.Text = "Ward"
        frm.txtUserLookup1Label.Controls.OfType(Of Button).Single.PerformClick() ' the field's values
        frm.WindowState = FormWindowState.Maximized ' the window in the main window, however many opened before it, the values grid scrolled into it
        DoEvents()
        frm.frmLegiFileType_Fill_Panel.ScrollControlIntoView(frm.tabMain)
        DoEvents()
        Dim oView = frm.gridLegiLookup.Controls.OfType(Of DataGridView).Single
        Dim oCell = oView.GetCellDisplayRectangle(oView.Columns("Name").Index, oView.NewRowIndex, False)
        ClickScreen(oView.PointToScreen(New Point(oCell.X + oCell.Width \ 2, oCell.Y + oCell.Height \ 2)), 500)
        Return frm
    End Function

    ''' <summary>A lookup value typed into the values grid's add row and left with Down, another typed into the row Down made and undone
    ''' with Escape, the next typed there (real X keys): the first and the next are saved with the type.</summary>
    <Test>
    Public Sub LookupValueLeftWithDownAndTheNextTypedAfterAnEscapeAreSaved()
        Dim iType = NewLegiFileType()
        Dim frm = LookupValuesAddRowClicked(iType)
        PressKeys(500, "n", "o", "r", "t", "h", "Down", "s", "o", "u", "t", "h", "Escape", "w", "e", "s", "t", "Tab")
        frm.cmdOK.Focus() ' the press gives it the focus
        frm.cmdOK.PerformClick()
        DoEvents()
        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")

        Main.App.OpenLegiFileType(iType)
        frm = OpenedForm(Of frmLegiFileType)()
        frm.txtUserLookup1Label.Controls.OfType(Of Button).Single.PerformClick()
        Assert.AreEqual({"north", "west"}, frm.gridLegiLookup.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CStr(r.Cells("Name").Value)).ToArray())
    End Sub

    ''' <summary>A lookup value left in edit in the values grid's add row, then Ctrl+S (real X keys): the save, committing no cell, drops the add row's
    ''' blank value from the list, and the grid shows the list as it stands (no blank row; a click on it goes on). The next typed with Return (which
    ''' makes another blank below it) and Ctrl+S is saved, the grid again with no blank row. (A type saved counts as changed once opened: closed quietly.)</summary>
    <Test>
    Public Sub LookupValueLeftInEditThenCtrlSLeavesNoBlankRowAndTheNextIsSaved()
        Dim iType = NewLegiFileType()
        Dim frm = LookupValuesAddRowClicked(iType)
        PressKeys(500, "n", "o", "r", "t", "h", "Control_L+s")
        Assert.AreEqual(1, frm.gridLegiLookup.Controls.OfType(Of DataGridView).Single.RowCount, "The add row alone.")
        ClickCell(frm.gridLegiLookup, 0, "Name")
        frm.Close(True)

        frm = LookupValuesAddRowClicked(iType)
        PressKeys(500, "s", "o", "u", "t", "h", "Return", "Control_L+s")
        Assert.AreEqual(2, frm.gridLegiLookup.Controls.OfType(Of DataGridView).Single.RowCount, "south and the add row.")
        frm.Close(True)
        Main.App.OpenLegiFileType(iType)
        frm = OpenedForm(Of frmLegiFileType)()
        frm.txtUserLookup1Label.Controls.OfType(Of Button).Single.PerformClick()
        Assert.AreEqual({"south"}, frm.gridLegiLookup.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CStr(r.Cells("Name").Value)).ToArray())
    End Sub

    ''' <summary>A lookup value's Inactive box (a Boolean field the designer does not list) ticked by a click (real X input), then OK: the value is saved inactive.</summary>
    <Test>
    Public Sub LookupValueTickedInactiveByAClickIsSavedInactive()
        Dim iType = NewLegiFileType()
        Dim frm = LookupValuesAddRowClicked(iType)
        Dim oView = frm.gridLegiLookup.Controls.OfType(Of DataGridView).Single
        PressKeys(500, "n", "o", "r", "t", "h", "Down", "s", "o", "u", "t", "h", "Tab")
        Dim oCell = oView.GetCellDisplayRectangle(oView.Columns("Inactive").Index, 0, False)
        ClickScreen(oView.PointToScreen(New Point(oCell.X + oCell.Width \ 2, oCell.Y + oCell.Height \ 2)), 500)
        frm.cmdOK.Focus() ' the press gives it the focus
        frm.cmdOK.PerformClick()
        DoEvents()

        Main.App.OpenLegiFileType(iType)
        frm = OpenedForm(Of frmLegiFileType)()
        frm.txtUserLookup1Label.Controls.OfType(Of Button).Single.PerformClick()
        Assert.AreEqual({"north True", "south False"}, frm.gridLegiLookup.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) r.Cells("Name").Value & " " & r.Cells("Inactive").Value).ToArray())
    End Sub

    ''' <summary>Two new lookup values typed into the values grid's add row, each left with Down, then Up from the blank row below them (real X keys): the blank row goes and the second value is current.</summary>
    <Test>
    Public Sub UpFromTheBlankRowBelowTwoNewLookupValuesDropsItAndGoesToTheSecond()
        Dim frm = LookupValuesAddRowClicked(NewLegiFileType())
        PressKeys(500, "n", "o", "r", "t", "h", "Down", "s", "o", "u", "t", "h", "Down")
        PressKeys(500, "Up")
        Assert.AreEqual({"north", "south"}, frm.gridLegiLookup.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CStr(r.Cells("Name").Value)).ToArray())
        Assert.AreEqual(1, frm.gridLegiLookup.ActiveRow?.Index)
    End Sub

End Class
