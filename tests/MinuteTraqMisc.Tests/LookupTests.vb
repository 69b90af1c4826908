' Tests how Lookup and TypedLookup values are made from typed text or from known values, and how
' they are compared and filtered.
Imports NUnit.Framework
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels

''' <summary>
''' Lookups: ID and name pairs typed in or picked from lists, and the rules of their equality.
''' </summary>
<TestFixture>
Public Class LookupTests

    <Test>
    Public Sub TypedTextBecomesAnIDOrANameToResolve()
        ' Digits become the ID with no name, and other text becomes the name with ID 0; either way
        ' the lookup still has to be matched against stored values.
        Dim byNumber As New Lookup("12")
        Dim byName As New Lookup("Planning Board")

        Assert.AreEqual(12, byNumber.ID)
        Assert.IsNull(byNumber.Name)
        Assert.AreEqual("Planning Board", byName.Name)
        Assert.AreEqual(0, byName.ID)
        Assert.IsTrue(byNumber.NeedsToBeResolved AndAlso byName.NeedsToBeResolved)
    End Sub

    <Test>
    Public Sub ANullableIDTakesItsNameFromTheKnownValues()
        Dim known = {New Lookup(3, "Finance"), New Lookup(7, "Parks")}

        ' FromNullable finds the name by ID among the known values, and a Nothing ID gives
        ' Nothing, not an empty lookup.
        Dim found As Lookup = Lookup.FromNullable(CType(7, Integer?), known)

        Assert.AreEqual("Parks", found.Name)
        Assert.IsNull(Lookup.FromNullable(CType(Nothing, Integer?), known))
    End Sub

    <Test>
    Public Sub LookupsAreEqualByIDAndAllEmptyOnesAreEqual()
        ' Equality ignores the name. A lookup with ID 0 equals Nothing, while a saved one does
        ' not.
        Assert.AreEqual(New Lookup(5, "Old name"), New Lookup(5, "New name"))
        Assert.AreNotEqual(New Lookup(5, "Same"), New Lookup(6, "Same"))
        Assert.IsTrue(New Lookup(0, "Unsaved").Equals(Nothing))
        Assert.IsFalse(New Lookup(5, "Saved").Equals(Nothing))
    End Sub

    <Test>
    Public Sub TypedLookupsOfOtherTablesDiffer()
        Dim meeting As New TypedLookup(9, M2Table.Meeting)

        ' The table is part of equality, and IDIfType gives 0 when asked for a different table.
        Assert.AreNotEqual(meeting, New TypedLookup(9, M2Table.MediaEvent))
        Assert.AreEqual(9, meeting.IDIfType(M2Table.Meeting))
        Assert.AreEqual(0, meeting.IDIfType(M2Table.MediaEvent))
    End Sub

    <Test>
    Public Sub AnEmptyLookupIsMadeFromTextOnlyWhenThereIsText()
        Dim saved As New Lookup(4, "Clerk")

        ' CreateIfEmpty can be called on Nothing. A non-empty lookup comes back as the same
        ' instance, Nothing with text gives a new lookup with that name, and empty text gives
        ' Nothing.
        Assert.AreSame(saved, saved.CreateIfEmpty("Other"))
        Assert.AreEqual("New category", CType(Nothing, Lookup).CreateIfEmpty("New category").Name)
        Assert.IsNull(CType(Nothing, Lookup).CreateIfEmpty(""))
    End Sub

    <Test>
    Public Sub InactiveValuesAreLeftOutOfTheActiveList()
        Dim items = {New LookupWithInactive(New Lookup(1, "Open")),
                     New LookupWithInactive(New Lookup(2, "Closed")) With {.Inactive = True}}

        ' ActiveValues leaves out the items marked Inactive.
        Assert.AreEqual({"Open"}, items.ActiveValues.Select(Function(i) i.Name).ToArray)
    End Sub
End Class
