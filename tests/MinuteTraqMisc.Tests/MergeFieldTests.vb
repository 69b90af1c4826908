' Tests merge-field replacement from start to finish on a TextMergeField. MergeFieldReplacer asks
' a DictionaryMergeFieldResolver for the value, the replacement's text goes into the document, and
' the result code says whether anything was replaced. The tests also fix the text that
' MergeFieldReplacement.FromObject gives for each kind of value, reading a field from a named
' property, the wording of merge errors, and the formatting of Address and NameWithPlural.
Imports NUnit.Framework
Imports MinuteTraqMisc.Enums
Imports DateWithoutTime = M2Common.DateWithoutTime

''' <summary>
''' Merge fields: resolving them from key-value data, the text each kind of value turns into,
''' and the formatted texts (addresses, counted names) that documents merge.
''' </summary>
<TestFixture>
Public Class MergeFieldTests

    ''' <summary>
    ''' Gives back the document after replacement, with the result code returned through ByRef; the
    ''' resolver's second argument is left Nothing.
    ''' </summary>
    Private Shared Function Replace(document As String, data As Dictionary(Of String, String), ByRef result As MergeFieldReplaceResult) As String
        Dim field As New TextMergeField(document)
        result = New MergeFieldReplacer(New DictionaryMergeFieldResolver(data, Nothing)).Replace(field)
        Return field.Document
    End Function

    <Test>
    Public Sub AnExternalFieldIsReplacedFromTheDataWithItsModifiers()
        Dim result As MergeFieldReplaceResult
        ' The EXT- prefix marks the field for the dictionary resolver, which looks up the rest of
        ' the name, "Clerk.Name"; the Upper modifier then capitalises the value.
        Dim text As String = Replace("Dear {EXT-Clerk.Name:Upper},", New Dictionary(Of String, String) From {{"Clerk.Name", "Jane Roe"}}, result)

        Assert.AreEqual(MergeFieldReplaceResult.Replaced, result)
        Assert.AreEqual("Dear JANE ROE,", text)
    End Sub

    <Test>
    Public Sub OtherFieldsAndUnknownKeysAreLeftInPlace()
        Dim data As New Dictionary(Of String, String) From {{"Title", "Budget"}}
        Dim result As MergeFieldReplaceResult

        ' Fields without the EXT- prefix, including the similar EX-, are not merge fields for this
        ' resolver and stay as they are; resolving one directly gives empty text rather than
        ' Nothing.
        Assert.AreEqual("{Title}", Replace("{Title}", data, result))
        Assert.AreEqual(MergeFieldReplaceResult.NotAMergeField, result)
        Assert.AreEqual("{EX-Sponsor}", Replace("{EX-Sponsor}", data, result))
        Assert.AreEqual(MergeFieldReplaceResult.NotAMergeField, result)
        Assert.AreEqual("", New DictionaryMergeFieldResolver(data, Nothing).ResolveMergeField(New TextMergeField("{EX-Sponsor}")).Text)
    End Sub

    <Test>
    Public Sub OnlyBlankTextWithoutItemsIsAnEmptyReplacement()
        ' Blank text counts as empty only when no items come with it, and a Nothing item list with
        ' real text is not empty.
        Assert.IsTrue(New MergeFieldReplacement(New List(Of Object), " ", {}).IsEmpty)
        Assert.IsFalse(New MergeFieldReplacement(New List(Of Object) From {"Exhibit"}, "", {}).IsEmpty)
        Assert.IsFalse(New MergeFieldReplacement(Nothing, "x", {}).IsEmpty)
    End Sub

    <Test>
    Public Sub EachKindOfValueGivesItsOwnText()
        Dim files As New TempFolderFileHelper
        Try
            ' A date takes its first modifier as a format string, and an enum gives display text,
            ' which PublicHearing splits into words. An Address modifier picks and orders its
            ' parts, a DataFileWithID gives its local path from the file helper, and other values
            ' give their plain text.
            Assert.AreEqual("2024-03-05", MergeFieldReplacement.FromObject(#3/5/2024 2:00:00 PM#, {"yyyy-MM-dd"}, files).Text)
            Assert.AreEqual("05.03.2024", MergeFieldReplacement.FromObject(New DateWithoutTime(#3/5/2024#), {"dd.MM.yyyy"}, files).Text)
            Assert.AreEqual("Mrs.", MergeFieldReplacement.FromObject(Salutations.Mrs, {}, files).Text)
            Assert.AreEqual("PUBLIC HEARING", MergeFieldReplacement.FromObject(MinutesItemType.PublicHearing, {"Upper"}, files).Text)
            Assert.AreEqual("62701 IL", MergeFieldReplacement.FromObject(New Address With {.State = "IL", .Postal = "62701"}, {"Zip State"}, files).Text)
            Assert.AreEqual(files.GetDataFilePath(DataFileType.Attachment, 12, "pdf"),
                            MergeFieldReplacement.FromObject(New DataFileWithID With {.ID = 12, .DataFileType = DataFileType.Attachment, .Format = "pdf"}, {}, files).Text)
            Assert.AreEqual("42", MergeFieldReplacement.FromObject(42, {}, files).Text)
        Finally
            ' Finally deletes the temp folder even when an assertion fails.
            files.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub YesNoModifiersNameTheTextOfEachTruthValue()
        ' The first modifier is the text for True and the second is the text for False. False with
        ' only one modifier gives empty text, and with no modifiers the value's own text is used.
        Assert.AreEqual("No", MergeFieldReplacement.FromObject(False, {"Yes", "No"}, Nothing).Text)
        Assert.AreEqual("Yes", MergeFieldReplacement.FromObject(True, {"Yes"}, Nothing).Text)
        Assert.AreEqual("", MergeFieldReplacement.FromObject(False, {"Yes"}, Nothing).Text)
        Assert.AreEqual("True", MergeFieldReplacement.FromObject(True, {}, Nothing).Text)
    End Sub

    <Test>
    Public Sub APrintableFieldIsReadFromTheNamedProperty()
        Dim item As New Address With {.City = "Springfield"}

        ' A property with a value is formatted with the modifiers, and an unset property gives
        ' empty text. A property that the type lacks gives Nothing, so callers can tell the two
        ' cases apart.
        Assert.AreEqual("SPRINGFIELD", IPrintableUtil.ResolveMergeFieldGeneric(Nothing, item, "City", {"Upper"}).Text)
        Assert.AreEqual("", IPrintableUtil.ResolveMergeFieldGeneric(Nothing, item, "State", {}).Text)
        Assert.IsNull(IPrintableUtil.ResolveMergeFieldGeneric(Nothing, item, "County", {}))
    End Sub

    <Test>
    Public Sub MergeErrorsTellOnlyOfSpecialCharactersAndNameTheField()
        Dim match = Text.RegularExpressions.Regex.Match("{Title}", "\{Title\}")

        ' Only an inner message about special or break characters gets the specific wording, and
        ' any other inner error gets the general one; both end with the matched field text.
        Assert.AreEqual("Merge fields may not contain line breaks or other special characters: {Title}",
                        New MergeFieldException(match, New Exception("Text cannot contain special or break characters.")).Message)
        Assert.AreEqual("Error replacing merge field: {Title}", New MergeFieldException(match, New Exception("Object reference not set")).Message)
    End Sub

    <Test>
    Public Sub AnAddressIsWrittenOnOneLineOrWithTheCityOnTheNext()
        Dim address As New Address With {.Line1 = "1 Main St", .City = "Springfield", .State = "IL", .Postal = "62701"}

        Assert.AreEqual("1 Main St, Springfield, IL 62701", address.FormatStandard)
        ' Passing True moves the city, state and postal code to their own line after the street.
        Assert.AreEqual("1 Main St" & Environment.NewLine & "Springfield, IL 62701", address.Format(", ", True))
        Assert.AreEqual("1 Main St, Springfield IL, 62701", address.Format(""))
    End Sub

    <Test>
    Public Sub ACountIsWrittenWithTheSingularOnlyForOne()
        Dim minute As New NameWithPlural With {.SingleName = "Minute"}
        Dim person As New NameWithPlural With {.SingleName = "Person", .PluralName = "People"}

        ' The plural is used for every count except 1, including 0; with no PluralName, the
        ' singular plus "s" is used.
        Assert.AreEqual("1 Minute", minute.GetNameWithNumber(1))
        Assert.AreEqual("0 Minutes", minute.GetNameWithNumber(0))
        Assert.AreEqual("3 People", person.GetNameWithNumber(3))
    End Sub
End Class
