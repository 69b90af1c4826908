' Builds small outline trees in memory and checks how each node works out its number, sign-up
' rights and matches from where it sits and from its ancestors' formats. The helpers make nodes
' with an ID, type, sort order and title, and Meeting hangs sections under a root of type Unknown.
' Add returns the node it was called on, so children can be chained and the parent passed on. Each
' query runs on a finished tree, because a node's answer depends on its parents and siblings.
Imports NUnit.Framework
Imports MinuteTraqMisc.Enums

''' <summary>
''' Agenda and minutes outlines: item numbers and their formats, continuous numbering, speaker
''' sign-up, sort orders and matching of items.
''' </summary>
<TestFixture>
Public Class OutlineTests

    ''' <summary>
    ''' Resolution is the default type, so a plain call makes a numbered item.
    ''' </summary>
    Private Shared Function Item(id As Long, order As Short, title As String, Optional type As MinutesItemType = MinutesItemType.Resolution,
                                 Optional format As OutlineFormatInfo = Nothing) As OutlineNode
        Return New OutlineNode(id, type, order, title, format)
    End Function

    Private Shared Function Section(id As Long, order As Short, title As String, Optional format As OutlineFormatInfo = Nothing) As OutlineNode
        Return New OutlineNode(id, MinutesItemType.Section, order, title, format)
    End Function

    Private Shared Function Meeting(ParamArray sections() As OutlineNode) As OutlineNode
        ' The root's children are the sections, and they take the top-level Roman numerals.
        Dim root As OutlineNode = Item(1, 1, "Regular Meeting", MinutesItemType.Unknown)
        For Each s As OutlineNode In sections
            root.Add(s)
        Next
        Return root
    End Function

    <Test>
    Public Sub SectionsTakeRomanNumeralsAndTheirItemsNumbers()
        Dim budget As OutlineNode = Item(21, 2, "Budget")
        Meeting(Section(10, 1, "Call to Order"), Section(11, 2, "New Business").Add(Item(20, 1, "Zoning")).Add(budget))

        ' New Business is the second section (II) and Budget its second item; True writes the
        ' section as a digit, and the separator form holds only the item's own number.
        Assert.AreEqual("II.2 Budget", budget.GetTitleWithOutlineNum)
        Assert.AreEqual("2.2", budget.GetOutlineNumber(True))
        Assert.AreEqual("2. ", budget.GetOutlineNumWithSeparator)
    End Sub

    <Test>
    Public Sub AnUnnumberedItemIsSkippedInTheCount()
        ' The first format argument marks Zoning as unnumbered, so it shows only its section's
        ' "I", and Budget, second in order, still takes 1.
        Dim zoning As OutlineNode = Item(20, 1, "Zoning", format:=New OutlineFormatInfo(True, Nothing, Nothing))
        Dim budget As OutlineNode = Item(21, 2, "Budget")
        Meeting(Section(11, 1, "New Business").Add(zoning).Add(budget))

        Assert.AreEqual("I.1", budget.GetOutlineNumber)
        Assert.AreEqual("I", zoning.GetOutlineNumber)
    End Sub

    <Test>
    Public Sub ASectionFormatAndAttachmentsGiveLetters()
        Dim budget As OutlineNode = Item(21, 1, "Budget")
        Dim exhibit As OutlineNode = Item(30, 1, "Exhibit", MinutesItemType.Attachment)
        ' The section's lower-case letter format letters its item, and the attachment under that
        ' item is lettered as well, giving "I.a.a".
        Meeting(Section(11, 1, "New Business", New OutlineFormatInfo(Nothing, OutlineFormat.LetterLower, Nothing)).Add(budget.Add(exhibit)))

        Assert.AreEqual("I.a", budget.GetOutlineNumber)
        Assert.AreEqual("I.a.a", exhibit.GetOutlineNumber)
    End Sub

    <Test>
    Public Sub ASubsectionGoesOnNumberingAfterItemsButIsLetteredAmongSections()
        Dim afterItems As OutlineNode = Section(40, 3, "Late Items")
        Dim onlySections As OutlineNode = Section(41, 1, "Parks")
        ' Late Items follows two items, so it goes on with their count as 3; Parks sits in a
        ' section with no items and is lettered A.
        Meeting(Section(11, 1, "New Business").Add(Item(20, 1, "Zoning")).Add(Item(21, 2, "Budget")).Add(afterItems),
                Section(12, 2, "Committees").Add(onlySections))

        Assert.AreEqual("I.3", afterItems.GetOutlineNumber)
        Assert.AreEqual("II.A", onlySections.GetOutlineNumber)
    End Sub

    <Test>
    Public Sub ContinuousNumberingCarriesOnFromTheSectionBefore()
        Dim zoning As OutlineNode = Item(20, 1, "Zoning")
        Dim budget As OutlineNode = Item(21, 2, "Budget")
        Meeting(Section(10, 1, "Consent").Add(Item(19, 1, "Minutes")),
                Section(11, 2, "New Business", New OutlineFormatInfo(Nothing, Nothing, True)).Add(zoning).Add(budget))

        Assert.AreEqual("II.2", zoning.GetOutlineNumber)
        Assert.AreEqual("II.3", budget.GetOutlineNumber)
    End Sub

    <Test>
    Public Sub SpeakersSignUpWhereTheNearestSectionPolicyAllows()
        Dim zoning As OutlineNode = Item(20, 1, "Zoning")
        Dim statement As OutlineNode = Item(22, 2, "Statement", MinutesItemType.Statement)
        Dim inner As OutlineNode = Section(11, 1, "New Business")
        Dim root As OutlineNode = Meeting(inner.Add(zoning).Add(statement))
        ' The root's policy reaches the items because the sections set none of their own.
        root.SpeakerSignupPolicy = SpeakerSignupPolicy.AllowSignupOnItemsInSection

        Assert.IsTrue(zoning.CanSelectForSpeakerSignup)
        ' A Statement item cannot be chosen even where sign-up is allowed.
        Assert.IsFalse(statement.CanSelectForSpeakerSignup)
        ' The nearest section's policy overrides the root's.
        inner.SpeakerSignupPolicy = SpeakerSignupPolicy.DisallowSignup
        Assert.IsFalse(zoning.CanSelectForSpeakerSignup)
        ' Section-only sign-up makes the section selectable but not its items.
        inner.SpeakerSignupPolicy = SpeakerSignupPolicy.AllowSignupOnSectionOnly
        Assert.IsTrue(inner.CanSelectForSpeakerSignup)
        Assert.IsFalse(zoning.CanSelectForSpeakerSignup)
    End Sub

    <Test>
    Public Sub GlobalSortOrdersFollowTheTreeInRelativeOrder()
        Dim first As OutlineNode = Section(10, 1, "Call to Order")
        Dim second As OutlineNode = Section(11, 2, "New Business")
        Dim budget As OutlineNode = Item(21, 5, "Budget")
        Dim zoning As OutlineNode = Item(20, 2, "Zoning")
        ' Sections are added out of order and Budget's order (5) is above Zoning's (2).
        Dim root As OutlineNode = Meeting(second.Add(budget).Add(zoning), first)

        ' Run from a leaf, the recalculation still renumbers the whole tree from 1, parents before
        ' their children and siblings by relative order.
        budget.RecalcTreeGlobalSortOrders()

        Assert.AreEqual({1S, 2S, 3S, 4S, 5S}, {root.GlobalSortOrder, first.GlobalSortOrder, second.GlobalSortOrder, zoning.GlobalSortOrder, budget.GlobalSortOrder})
        ' New Business gives one more than 5, its highest value; a section with no items gives 1.
        Assert.AreEqual(6, second.GetNextItemNum)
        Assert.AreEqual(1, first.GetNextItemNum)
    End Sub

    <Test>
    Public Sub ItemsMatchByLinkedRecordOrElseByTitle()
        Dim linked As OutlineNode = Item(20, 1, "Zoning")
        ' Items linked to the same record match whatever their IDs and titles.
        linked.Child = New GenericNamedEntity(300, M2Table.Resolution, "Zoning variance")
        Dim sameRecord As OutlineNode = Item(99, 4, "Other title")
        sameRecord.Child = New GenericNamedEntity(300, M2Table.Resolution, "Zoning variance")

        Assert.IsTrue(linked.IsMatch(sameRecord))
        ' A linked item does not match an unlinked one with the same title, while two unlinked
        ' items match on title alone.
        Assert.IsFalse(linked.IsMatch(Item(21, 1, "Zoning")))
        Assert.IsTrue(Item(21, 1, "Zoning").IsMatch(Item(22, 3, "Zoning")))
        Dim untitled As OutlineNode = Item(23, 1, Nothing)
        untitled.Child = linked.Child
        ' An item with no title of its own takes the linked record's name.
        Assert.AreEqual("Zoning variance", untitled.GetItemTitle)
    End Sub

    ''' <summary>
    ''' A minimal document whose format gives upper-case letters, so its root items are numbered A,
    ''' B.
    ''' </summary>
    Private Class MinutesDocument
        Implements IWithOutlineItems
        Public Items As IOutlineItem()
        Public ReadOnly Property ID As Long Implements IEntity.ID
        Public Function RootOutlineItems() As IOutlineItem() Implements IWithOutlineItems.RootOutlineItems
            Return Items
        End Function
        Public ReadOnly Property FormatInfo As OutlineFormatInfo Implements IWithOutlineItems.FormatInfo
            Get
                Return New OutlineFormatInfo(Nothing, OutlineFormat.LetterUpper, Nothing)
            End Get
        End Property
    End Class

    <Test>
    Public Sub ADocumentsRootItemsAreNumberedUnderItsOutlineRoot()
        Dim first As OutlineNode = Item(20, 1, "Zoning")
        Dim second As OutlineNode = Item(21, 2, "Budget")
        ' The root reads its children from the document's RootOutlineItems, but each item's Parent
        ' has to be set by hand.
        Dim root As New OutlineRoot(New MinutesDocument With {.Items = {first, second}})
        first.Parent = root
        second.Parent = root

        Assert.AreEqual("B", second.GetOutlineNumber)
        Assert.AreSame(first, root.Children.First)
        ' An OutlineRoot needs a document, and building one with Nothing throws.
        Assert.Throws(Of Exception)(Sub()
                                        Dim none As New OutlineRoot(Nothing)
                                    End Sub)
    End Sub
End Class
