' Checks presentation-model behavior directly, without a server: JSON conversion of enums and of
' polymorphic custom fields, DataAnnotations validation through Validator and through single
' attributes' IsValid, and Version parsing, comparison and formatting as used by update download
' paths. Each test builds its input inline and asserts on the output, so the tests share no state
' and need no set-up.
Imports System.ComponentModel.DataAnnotations
Imports NUnit.Framework
Imports Newtonsoft.Json
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels
Imports ElteVia
Imports ElteVia.PresentationModels
Imports ElteVia.Models.PresentationModels.CustomFieldModels
Imports ElteVia.Models.PresentationModels.UserModels
Imports ElteVia.Models.PresentationModels.WorkflowModels
Imports ElteVia.ValidationAttributes
Imports ElteVia.ValidationAttributes.CommonAttributes

''' <summary>
''' The presentation models' rules: their JSON forms, validation attributes and messages, versions.
''' </summary>
<TestFixture>
Public Class ModelTests

    <Test>
    Public Sub DescribedEnumGoesOutAsTextAndComesBackFromTextOrNumber()
        ' Written out, the enum appears as its member name; read back, it is accepted from the
        ' name in another case ("job") and from the number 1, which gives Board.
        Dim sJson As String = JSONHelper.ToJson(New ApplicationWorkflowFilter With {.ApplicationType = ApplicationTypes.Job})

        StringAssert.Contains("""ApplicationType"":""Job""", sJson)
        Assert.AreEqual(ApplicationTypes.Job, JSONHelper.FromJSON(Of ApplicationWorkflowFilter)("{""ApplicationType"":""job""}").ApplicationType)
        Assert.AreEqual(ApplicationTypes.Board, JSONHelper.FromJSON(Of ApplicationWorkflowFilter)("{""ApplicationType"":1}").ApplicationType)
    End Sub

    <Test>
    Public Sub RecordingOfAnEventWithNoMeetingReportsItsEvent()
        ' Only Event is set, so MeetingOrEvent must fall back to the event's ID, tagged with the
        ' MediaEvent table.
        Dim oMedia As PresentationModels.MediaModels.IMediaLite = New PresentationModels.MediaModels.MediaRecordingView With {.[Event] = New PresentationModels.MediaEventModels.MediaEventSummary With {.ID = 7}}

        Assert.AreEqual(New TypedLookup(7, M2Table.MediaEvent), oMedia.MeetingOrEvent)
    End Sub

    <Test>
    Public Sub DescriptionTextNamesTheMemberAndNullLeavesANullableEmpty()
        Dim oConverter As New DescriptionEnumConverter

        ' The converter writes the description text, which differs from the member name by a
        ' space, and reads that same text back.
        Assert.AreEqual("""Selected Boards""", JsonConvert.SerializeObject(WorkflowSpecialDestination.SelectedBoards, oConverter))
        Assert.AreEqual(WorkflowSpecialDestination.SelectedBoards, JsonConvert.DeserializeObject(Of WorkflowSpecialDestination?)("""Selected Boards""", oConverter))
        ' JSON null gives Nothing for a nullable target, while unknown text for a non-nullable
        ' target throws JsonSerializationException.
        Assert.IsNull(JsonConvert.DeserializeObject(Of WorkflowSpecialDestination?)("null", oConverter))
        Assert.Throws(Of JsonSerializationException)(Sub() JsonConvert.DeserializeObject(Of WorkflowSpecialDestination)("""Nobody""", oConverter))
    End Sub

    <Test>
    Public Sub CustomFieldIsReadAsTheModelItsEditorNames()
        ' EditorType chooses the concrete class: Datepicker gives DateTime, Multiselect gives
        ' MultiSelect, Text gives String; the fourth item has no EditorType and still becomes a
        ' StringCustomFieldModel.
        Dim oFields = JSONHelper.FromJSON(Of List(Of BaseCustomFieldModel))(
            "[{""EditorType"":""Datepicker"",""ID"":1},{""EditorType"":""Multiselect"",""ID"":2},{""EditorType"":""Text"",""ID"":3},{""ID"":4}]")

        Assert.IsInstanceOf(Of DateTimeCustomFieldModel)(oFields(0))
        Assert.IsInstanceOf(Of MultiSelectCustomFieldModel)(oFields(1))
        Assert.IsInstanceOf(Of StringCustomFieldModel)(oFields(2))
        Assert.IsInstanceOf(Of StringCustomFieldModel)(oFields(3))
        ' Shared properties such as ID are still filled once the subtype is chosen.
        Assert.AreEqual(2, oFields(1).ID)
    End Sub

    <Test>
    Public Sub LengthMessageComesFromTheValidationMessages()
        ' City is valid and State is four characters long, so exactly one result is expected,
        ' carrying the length message.
        Dim oModel As New UserAddressEditModel With {.State = "N.Y.", .City = "Albany"}
        Dim oResults As New List(Of ValidationResult)

        ' The last argument validates every property attribute, not only Required, so the length
        ' rule runs.
        Dim fValid = Validator.TryValidateObject(oModel, New ValidationContext(oModel), oResults, True)

        Assert.IsFalse(fValid)
        Assert.AreEqual(1, oResults.Count)
        Assert.AreEqual("State must be at most 2 characters long.", oResults(0).ErrorMessage)
    End Sub

    <Test>
    Public Sub SymbolsNamedByTheAttributeAreRefused()
        ' The constructor string lists the refused characters: the semicolon makes the first value
        ' fail, the comma is not listed, and Nothing passes.
        Dim oRule As New NotContainsSimbols("^:;")

        Assert.IsFalse(oRule.IsValid("Smith; John"))
        Assert.IsTrue(oRule.IsValid("Smith, John"))
        Assert.IsTrue(oRule.IsValid(Nothing))
    End Sub

    <Test>
    Public Sub EmailAddressNeedsOneAtAndADottedDomain()
        Dim oRule As New EmailAddressValidation

        ' A single address with a dotted domain passes; a domain without a dot, a doubled at-sign
        ' or two addresses in one value fail, while an empty string is accepted.
        Assert.IsTrue(oRule.IsValid("clerk@city.example.org"))
        Assert.IsFalse(oRule.IsValid("clerk@city"))
        Assert.IsFalse(oRule.IsValid("clerk@@city.org"))
        Assert.IsFalse(oRule.IsValid("a@b.org; c@d.org"))
        Assert.IsTrue(oRule.IsValid(""))
    End Sub

    <Test>
    Public Sub LoginMustNotBeBlank()
        Dim oRule As New RequiredLogin

        ' Whitespace alone counts as blank.
        Assert.IsFalse(oRule.IsValid("   "))
        Assert.IsTrue(oRule.IsValid("admin"))
    End Sub

    <Test>
    Public Sub DepartmentListMayNameADepartmentOnce()
        Dim oRule As New DepartmentCollectionUnique

        ' Uniqueness goes by lookup ID: both entries have ID 3 and fail even though their names
        ' differ.
        Assert.IsFalse(oRule.IsValid(New List(Of Lookup) From {New Lookup(3, "Council"), New Lookup(3, "Council (2)")}))
        Assert.IsTrue(oRule.IsValid(New List(Of Lookup) From {New Lookup(3, "Council"), New Lookup(4, "Parks")}))
    End Sub

    <Test>
    Public Sub UnreadableVersionIsEmptyAndVersionsCompareByParts()
        ' Text that cannot be parsed gives an empty version instead of an exception.
        Assert.IsTrue(New Version("not a version").IsEmpty)
        ' Parts compare as numbers: 10 beats 9 in the third part, where a text comparison would
        ' rank it lower.
        Assert.IsTrue(New Version("1.2.10.0") > New Version("1.2.9.5"))
        ' ToStringEx joins the four parts with the given separator.
        Assert.AreEqual("1_2_10_0", New Version("1.2.10.0").ToStringEx("_"))
    End Sub

    <Test>
    Public Sub BetaBuildsDownloadFromTheBetaFolder()
        ' The # in the pattern becomes the version joined with underscores.
        Dim oInfo As New DownloadVersionInfo With {.DownloadRoot = "http://127.0.0.1/updates/", .DownloadFilePattern = "Setup_#.exe",
                                                   .LatestVersion = New Version(5, 1, 0, 3)}

        ' A nonzero fourth part (3) puts the file under Beta; with 0 it sits directly under the
        ' root.
        Assert.AreEqual("http://127.0.0.1/updates/Beta/Setup_5_1_0_3.exe", oInfo.DownloadPath)
        oInfo.LatestVersion = New Version(5, 1, 0, 0)
        Assert.AreEqual("http://127.0.0.1/updates/Setup_5_1_0_0.exe", oInfo.DownloadPath)
    End Sub

End Class
