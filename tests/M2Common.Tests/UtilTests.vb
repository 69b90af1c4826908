' Checks M2Common.Util through small in-memory cases: encrypting and decrypting settings text,
' splitting quoted CSV lines, building a filter that selects child rows through a related table,
' finding and copying rows, detecting changes, reading saved filters back from XML and parsing
' enum text. The DataTable tests each call NewAttachmentData, which builds a new DataSet on every
' call, so no test sees another test's edits. The change-tracking tests use LiteModel rows
' instead.
Imports NUnit.Framework
Imports M2Common

''' <summary>
''' The jobs M2Common.Util does for its callers: encrypted settings values, CSV and filter text,
''' saved filters and template copies, then the rules those jobs rest on.
''' </summary>
<TestFixture>
Public Class UtilTests

    <Test>
    Public Sub EncryptedTextDecryptsWithTheSamePassword()
        ' The same password string goes to both calls. The cipher must differ from the plain text,
        ' and decrypting it must give back the exact text.
        Dim sCipher As String = Util.EncryptString("Sensitive value", "INTEGRATION_ENCRYPTION_KEY")

        Assert.AreNotEqual("Sensitive value", sCipher)
        Assert.AreEqual("Sensitive value", Util.DecryptString(sCipher, "INTEGRATION_ENCRYPTION_KEY"))
    End Sub

    <Test>
    Public Sub DecryptingWithAnotherPasswordDoesNotGiveTheText()
        Dim sCipher As String = Util.EncryptString("Sensitive value", "first")
        Dim sResult As String = Nothing
        ' A wrong password may throw CryptographicException, which counts as a pass. It may
        ' instead return some text, which then only has to differ from the original.
        Try
            sResult = Util.DecryptString(sCipher, "second")
        Catch ex As Security.Cryptography.CryptographicException
            Return
        End Try
        Assert.AreNotEqual("Sensitive value", sResult)
    End Sub

    <Test>
    Public Sub NothingIsDecryptedWithoutAPassword()
        Dim sCipher As String = Util.EncryptString("Sensitive value", "first")

        ' With an empty password, an empty string is expected rather than an exception or the
        ' original text.
        Assert.AreEqual(String.Empty, Util.DecryptString(sCipher, String.Empty))
    End Sub

    <Test>
    Public Sub QuotedCSVFieldsKeepCommasAndQuotes()
        ' The input holds four fields: a plain one, a quoted one with a comma inside, a quoted one
        ' whose doubled quotes stand for single quotes, and an empty field after the trailing
        ' comma, which must still appear in the result.
        Dim aFields() As String = Util.SplitCSVWithQuotes("Planning,""Parks, Recreation"",""The """"Annex"""""",")

        Assert.AreEqual(New String() {"Planning", "Parks, Recreation", "The ""Annex""", ""}, aFields)
    End Sub

    <Test>
    Public Sub SQLInSelectsTheRowsThatPointAtMatchingRows()
        Dim oData As DataSet = NewAttachmentData()
        Dim oReviews As DataTable = oData.Tables("AttachmentReview")

        ' SQLIn takes the parent table and a filter on it, and returns an expression for Select on
        ' the child table. ResolutionID=7 matches attachments 1 and 2, so reviews 100 and 102
        ' qualify and review 101, which belongs to attachment 3, does not.
        Dim aRows() As DataRow = oReviews.Select(Util.SQLIn(oData.Tables("Attachment"), "ResolutionID=7"))

        ' Select promises no order, so the IDs are sorted before they are compared.
        Assert.AreEqual(New Integer() {100, 102}, aRows.Select(Function(r) CInt(r("AttachmentReviewID"))).OrderBy(Function(i) i).ToArray())
    End Sub

    <Test>
    Public Sub SQLInWithoutMatchingRowsSelectsNothing()
        Dim oData As DataSet = NewAttachmentData()

        ' When no parent row matches, the expression must still be valid for Select and must match
        ' no rows at all.
        Dim aRows() As DataRow = oData.Tables("AttachmentReview").Select(Util.SQLIn(oData.Tables("Attachment"), "ResolutionID=99"))

        Assert.AreEqual(0, aRows.Length)
    End Sub

    <Test>
    Public Sub FindRowGivesTheFirstMatchInSortOrderOrNothing()
        Dim oAttachments As DataTable = NewAttachmentData().Tables("Attachment")

        ' Both attachments of resolution 7 match. Sort DESC puts attachment 2 (Sort 2) ahead of
        ' attachment 1 (Sort 1), so 2 is the first match. With no match and no sort order, Nothing
        ' is expected.
        Dim oRow As DataRow = Util.FindRow(oAttachments, "ResolutionID=7", "Sort DESC", DataViewRowState.CurrentRows)

        Assert.AreEqual(2, CInt(oRow("AttachmentID")))
        Assert.IsNull(Util.FindRow(oAttachments, "ResolutionID=99", Nothing, DataViewRowState.CurrentRows))
    End Sub

    <Test>
    Public Sub TemplateRowsAreCopiedWithNewKeysAndReferencesFollow()
        Dim oData As DataSet = NewAttachmentData()
        ' The copy keeps the seeded rows as the template before the working tables are emptied.
        ' Clear removes the rows but leaves the auto-increment key columns in place, so copied
        ' rows get generated keys.
        Dim oTemplate As DataSet = oData.Copy()
        Dim oAttachments As DataTable = oData.Tables("Attachment")
        Dim oReviews As DataTable = oData.Tables("AttachmentReview")
        oAttachments.Clear()
        oReviews.Clear()

        ' Reviews are copied first, with no parent column and Comment blanked. The attachment copy
        ' then gets ResolutionID 50, a blank Sort and a new key. Its last argument names
        ' AttachmentReview.AttachmentID, and the asserts expect the already-copied review to point
        ' at the new key afterwards.
        Util.CopyTemplateRows(oTemplate.Tables("AttachmentReview").Select("AttachmentID=1"), oReviews, String.Empty, 0, "Comment")
        Util.CopyTemplateRows(oTemplate.Tables("Attachment").Select("AttachmentID=1"), oAttachments, "ResolutionID", 50, "Sort", "AttachmentReview.AttachmentID")

        Dim oCopy As DataRow = oAttachments.Rows(0)
        Assert.AreEqual(50, CInt(oCopy("ResolutionID")))
        Assert.AreNotEqual(1, CInt(oCopy("AttachmentID")))
        Assert.IsTrue(oCopy.IsNull("Sort"))
        Assert.AreEqual(oCopy("AttachmentID"), oReviews.Rows(0)("AttachmentID"))
        Assert.IsTrue(oReviews.Rows(0).IsNull("Comment"))
    End Sub

    <Test>
    Public Sub ChangesOnlyInIgnoredColumnsDoNotCount()
        Dim oAttachments As DataTable = NewAttachmentData().Tables("Attachment")
        ' After AcceptChanges, the only edit is Sort on the first row. Listing Sort as ignored
        ' hides that edit, while Nothing makes every column count. Comment is not a column of
        ' Attachment, so the list is expected to tolerate names the table lacks.
        oAttachments.AcceptChanges()
        oAttachments.Rows(0)("Sort") = 9

        Assert.IsFalse(Util.HasChanges(oAttachments, "Sort, Comment"))
        Assert.IsTrue(Util.HasChanges(oAttachments, Nothing))
    End Sub

    <Test>
    Public Sub ATrackedRowReportsAnEditOfANullableValueOrOfLetterCaseOnly()
        ' The initializer sets values before TrackChanges is turned on, so only the later
        ' assignments count as edits. A change to PublicURL in letter case only must still
        ' register as a change.
        Dim oResolution As New LiteModel.ResolutionRow With {.ResolutionID = 5}
        oResolution.TrackChanges = True
        oResolution.MeetingID = 7
        Assert.IsTrue(oResolution.HasChanges)

        Dim oServer As New LiteModel.MediaServerRow With {.MediaServerID = 2, .PublicURL = "http://localhost/Clips"}
        oServer.TrackChanges = True
        oServer.PublicURL = "http://localhost/clips"
        Assert.IsTrue(oServer.HasChanges)
    End Sub

    <Test>
    Public Sub ATrackedResolutionReportsATitleEditOfLetterCaseOnly()
        ' Title follows the same rule: changing budget to Budget is expected to count as an edit.
        Dim oResolution As New LiteModel.ResolutionRow With {.ResolutionID = 5, .Title = "budget"}
        oResolution.TrackChanges = True
        oResolution.Title = "Budget"
        Assert.IsTrue(oResolution.HasChanges)
    End Sub

    <Test>
    Public Sub SavedFiltersComeBackFromTheirXML()
        ' CTCreate puts the table inside a DataSet, whose XML is read back by CTFromXML. An entry
        ' stored as Nothing and a name never stored both yield the default passed to CTGet.
        Dim oFilters As DataTable = Util.CTCreate("Filters")
        Util.CTAdd(oFilters, "Text", "budget")
        Util.CTAdd(oFilters, "Category", Nothing)

        Dim oRead As DataTable = Util.CTFromXML(oFilters.DataSet.GetXml(), "Filters")

        Assert.AreEqual("budget", Util.CTGet(oRead, "Text"))
        Assert.AreEqual("SearchTextAll", Util.CTGet(oRead, "Category", "SearchTextAll"))
        Assert.AreEqual("SearchDateGridOnly", Util.CTGet(oRead, "DateField", "SearchDateGridOnly"))
    End Sub

    <Test>
    Public Sub UnknownEnumTextGivesTheDefault()
        ' Matching is expected to ignore letter case, so friday gives Friday. Text that names no
        ' member gives the default.
        Assert.AreEqual(DayOfWeek.Friday, Util.ParseEnum("friday", DayOfWeek.Monday))
        Assert.AreEqual(DayOfWeek.Monday, Util.ParseEnum("someday", DayOfWeek.Monday))
    End Sub

    ''' <summary>
    ''' Attachments 1 and 2 belong to resolution 7, attachment 3 to resolution 8; reviews 100 and
    ''' 102 are of resolution 7's attachments.
    ''' </summary>
    Private Shared Function NewAttachmentData() As DataSet
        ' Generated keys start at -1 and step by -1. The seeded rows use the positive IDs 1 to 3
        ' and 100 to 102.
        Dim oData As New DataSet("Test")
        Dim oAttachments As DataTable = oData.Tables.Add("Attachment")
        Dim oKey As DataColumn = oAttachments.Columns.Add("AttachmentID", GetType(Integer))
        oKey.AutoIncrement = True
        oKey.AutoIncrementSeed = -1
        oKey.AutoIncrementStep = -1
        oAttachments.Columns.Add("ResolutionID", GetType(Integer))
        oAttachments.Columns.Add("Sort", GetType(Integer))
        oAttachments.PrimaryKey = New DataColumn() {oKey}
        oAttachments.Rows.Add(1, 7, 1)
        oAttachments.Rows.Add(2, 7, 2)
        oAttachments.Rows.Add(3, 8, 1)

        Dim oReviews As DataTable = oData.Tables.Add("AttachmentReview")
        Dim oReviewKey As DataColumn = oReviews.Columns.Add("AttachmentReviewID", GetType(Integer))
        oReviewKey.AutoIncrement = True
        oReviewKey.AutoIncrementSeed = -1
        oReviewKey.AutoIncrementStep = -1
        oReviews.Columns.Add("AttachmentID", GetType(Integer))
        oReviews.Columns.Add("Comment", GetType(String))
        oReviews.PrimaryKey = New DataColumn() {oReviewKey}
        ' Review 101 points at attachment 3 of resolution 8, so filters on resolution 7 must leave
        ' it out. Review 102 has a null Comment.
        oReviews.Rows.Add(100, 1, "ok")
        oReviews.Rows.Add(101, 3, "ok")
        oReviews.Rows.Add(102, 2, Nothing)
        Return oData
    End Function

End Class
