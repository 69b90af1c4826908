' Checks the two-way mapping between enum values and the texts users see: values become
' descriptions, with "None" for a missing or undefined value, and descriptions turn back into
' values, with Nothing when no member matches.
Imports NUnit.Framework
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.Utilities

''' <summary>
''' Enum texts shown to users and read back from them.
''' </summary>
<TestFixture>
Public Class EnumUtilityTests

    <Test>
    Public Sub AValueIsShownByItsDescriptionOrItsSpacedName()
        Assert.AreEqual("Mrs.", EnumUtility.GetEnumDescription(Salutations.Mrs))
        Assert.AreEqual("Public hearing", EnumUtility.GetEnumDescription(MinutesItemType.PublicHearing))
        Assert.AreEqual("Section", EnumUtility.GetEnumDescriptionLateBound(MinutesItemType.Section))
        ' An alias shows the stored type's own name, in both copies of the enum.
        Assert.AreEqual("Roll call", EnumUtility.GetEnumDescription(MinutesItemType.Attendance))
        Assert.AreEqual("Resolution", M2Common.MinutesItemType.Resolution_.ToString())
    End Sub

    <Test>
    Public Sub NoValueOrAnUndefinedOneIsShownAsNone()
        ' 99 is cast into MinutesItemType as a value that is not one of its members.
        Assert.AreEqual("None", EnumUtility.GetEnumDescription(CType(99, MinutesItemType)))
        Assert.AreEqual("None", EnumUtility.GetEnumDescription(CType(Nothing, Salutations?)))
        Assert.AreEqual("None", EnumUtility.GetEnumDescriptionLateBound(Nothing))
    End Sub

    <Test>
    Public Sub ADescriptionIsReadBackToItsValue()
        Assert.AreEqual(Salutations.Ms, EnumUtility.GetEnumValueFromDescription(Of Salutations)("Ms."))
        Assert.IsNull(EnumUtility.GetEnumValueFromDescription(Of Salutations)("Dr."))
        ' Matching is case-sensitive: "ms." differs from "Ms." only in case and still finds
        ' nothing.
        Assert.IsNull(EnumUtility.GetEnumValueFromDescription(Of Salutations)("ms."))
    End Sub

    <Test>
    Public Sub OnlyEnumTypesAreSearchedForDescriptions()
        ' A type that is not an enum throws ArgumentException, unlike an unknown text, which gives
        ' Nothing.
        Assert.Throws(Of ArgumentException)(Sub() EnumUtility.GetEnumValueFromDescription("Mr.", GetType(String)))
    End Sub
End Class
