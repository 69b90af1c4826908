' Adds speaker signups to the form's outline tree as speaker items under one default public
' speakers section, which is found or created as needed. FillAll and Fill decide for each speaker
' through CanAutoFill, which needs a non-blank name, a speaker not marked deleted, and no outline
' item already holding the speaker's ID. Only when all three hold is an item created and
' ItemFilled raised. Every tree change runs between BeginWork and EndWork, and EndWork sits in a
' Finally. Option Compare Text makes the section name lookup case-insensitive.
Option Compare Text

Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports ElteVia.PresentationModels.SpeakerSignupModels

Class DefaultSectionSpeakerAutoFiller
    Implements ISpeakerAutofiller

    ''' <summary>
    ''' The form whose outline tree is searched and extended, always reached through
    ''' GetTreeOutlineItems.
    ''' </summary>
    Private mForm As IFormWithOutline
    Private mSpeakerHandler As SpeakerSignupHandler

    Public Sub New(ByVal speakerHandler As SpeakerSignupHandler, ByVal form As IFormWithOutline)
        mForm = form
        mSpeakerHandler = speakerHandler
    End Sub

    Public ReadOnly Property AllowAddItems() As Boolean Implements ISpeakerAutofiller.AllowAddItems
        Get
            Return False
        End Get
    End Property

    Public Sub FillAll() Implements ISpeakerAutofiller.FillAll
        ' Encloses the whole batch; each Fill call below opens its own BeginWork/EndWork pair
        ' inside this one.
        mForm.GetTreeOutlineItems.BeginWork()
        Try
            Dim speakers = mSpeakerHandler.SpeakerCollection
            If speakers IsNot Nothing AndAlso speakers.Any Then
                ' Only the last speaker that can be filled passes True, so sort orders across the
                ' whole tree are recalculated once per batch. A null or empty collection does nothing.
                Dim lastFillable As Integer = -1
                For a As Integer = 0 To speakers.Count - 1
                    If CanAutoFill(speakers(a)) Then lastFillable = a
                Next
                ' Every speaker goes to Fill, which checks CanAutoFill itself. Example: with five
                ' speakers where only indexes 1 and 3 can be filled, lastFillable is 3, so only
                ' the Fill call for index 3 gets True.
                For a As Integer = 0 To speakers.Count - 1
                    Dim setGlobalSort As Boolean = (a = lastFillable)
                    Fill(speakers(a), setGlobalSort)
                Next
            End If
        Finally
            mForm.GetTreeOutlineItems.EndWork()
        End Try
    End Sub

    Public Sub Fill(ByVal speaker As ElteVia.PresentationModels.SpeakerSignupModels.SpeakerSignupOutlineView, ByVal setGlobalSortOnAllItems As Boolean) Implements ISpeakerAutofiller.Fill
        mForm.GetTreeOutlineItems.BeginWork()
        Try
            GetMatchingOutlineItem(speaker, False, setGlobalSortOnAllItems)
            ' A speaker that already has an item, has no name or is deleted gets no new item and
            ' raises no event.
            If Not CanAutoFill(speaker) Then Return
            GetMatchingOutlineItem(speaker, True, setGlobalSortOnAllItems)
            RaiseEvent ItemFilled(Me, New AutoFillEventArgs(speaker))
        Finally
            mForm.GetTreeOutlineItems.EndWork()
        End Try
    End Sub

    Public Sub Remove(ByVal speaker As SpeakerSignupOutlineView) Implements ISpeakerAutofiller.Remove
        mForm.GetTreeOutlineItems.BeginWork()
        Try
            ' With createIfNotFound False this is only a lookup, and the sort flag has no effect.
            Dim item = Me.GetMatchingOutlineItem(speaker, False, True)
            If item IsNot Nothing Then
                '' remove item. Do not delete it because the section may still be on the form.
                item.Remove()
            End If
        Finally
            mForm.GetTreeOutlineItems.EndWork()
        End Try
    End Sub

    Public Sub Remove(ByVal item As ElteVia.PresentationModels.SpeakerSignupModels.SpeakerSignupItemOutlineView) Implements ISpeakerAutofiller.Remove
        '' do nothing
    End Sub

    Public Sub Fill(ByVal item As ElteVia.PresentationModels.SpeakerSignupModels.SpeakerSignupItemOutlineView) Implements ISpeakerAutofiller.Fill
        '' do nothing
    End Sub

    Private Function GetMatchingOutlineItem(ByVal speaker As SpeakerSignupOutlineView, ByVal createIfNotFound As Boolean, ByVal setGlobalSortOrderOnAllItems As Boolean) As IOutlineItem
        ' Matches on speaker ID alone and does not filter on WasRemoved, unlike WasItemFilled.
        Dim result = mForm.GetTreeOutlineItems.FirstOrDefault(Function(o) o.ChildType = M2Table.SpeakerSignup AndAlso _
                                         o.ChildID = speaker.ID)
        ' GetSpeakerSignupSection(True) makes the default section first if none exists. The
        ' function returns result, which is still Nothing on this path, not the new item.
        If result Is Nothing AndAlso createIfNotFound Then
            Dim spksection = GetSpeakerSignupSection(True)
            Dim item = mForm.AddNewItem(MinutesItemType.mi_SpkSgnItem)
            DirectCast(item, IWithSingleNamedChild).Child = New GenericNamedEntity(speaker.ID, M2Table.SpeakerSignup, speaker.ContactInfo.Name)
            item.Parent = spksection
            ' Set to 0 first so that, should the new item already appear among the section's
            ' children, it neither raises maxRsort nor is shifted by the loop below.
            item.RelativeSortOrder = 0
            item.OverrideTitle = speaker.ContactInfo.Name
            mForm.GetTreeOutlineItems.TemporaryAddParent(spksection.ID, item)
            ' The highest order among the section's headers and speaker items, or 0 if there are
            ' none. The new speaker goes right after them and every later child moves down one.
            ' Example: a header at 1, speakers at 2 and 3, another item at 4 gives maxRsort 3, so
            ' the other item becomes 5 and the new speaker gets 4.
            Dim maxRsort = M2Common.Util.MaxOrDefault(spksection.Children.Where(Function(c) c.ItemType = MinutesItemType.mi_Header Or c.ItemType = MinutesItemType.mi_SpkSgnItem).Select(Function(c) c.RelativeSortOrder), 0S)
            For Each item1 In spksection.Children
                If item1.RelativeSortOrder > maxRsort Then
                    item1.RelativeSortOrder += 1
                End If
            Next
            item.RelativeSortOrder = maxRsort + 1
            ' When False, only relative sort orders change here.
            If setGlobalSortOrderOnAllItems Then
                item.RecalcTreeGlobalSortOrders()
            End If
        End If
        Return result
    End Function

    Private Function GetSpeakerSignupSection(ByVal createIfNotFound As Boolean) As IOutlineItem
        ' Three lookups in turn: the item flagged as default, then one named Public Speakers, then
        ' the only section with the single-word-motion auto-population policy. The first match
        ' wins.
        Dim item As IOutlineItem = mForm.GetTreeOutlineItems.FirstOrDefault(Function(o) o.IsSpeakerSignupDefault)
        If item IsNot Nothing Then
            Return item
        Else
            '' maybe we're running a new MinuteTraq install. check by name
            item = mForm.GetTreeOutlineItems.FirstOrDefault(Function(o) o.Name = "Public Speakers")
            If item IsNot Nothing Then
                Return item
            Else
                '' maybe we ran the upgrade file already and / or someone was busy with the speaker signup settings
                Dim policySections = mForm.GetTreeOutlineItems.Where(Function(o) o.SpeakerSignupPolicy.HasValue AndAlso o.SpeakerSignupPolicy.Value = SpeakerSignupPolicy.SingleWordMotionControlsAutoPopulation)
                ' Zero matching sections, or several, give no match.
                If policySections IsNot Nothing AndAlso policySections.Count = 1 Then
                    Return policySections.First
                ElseIf Not createIfNotFound Then
                    Return Nothing
                Else
                    item = mForm.AddNewItem(MinutesItemType.mi_Section)
                    item.IsSpeakerSignupDefault = True
                    item.Name = "Public Speakers"
                    ' Root items and their direct children, not counting the new section. The
                    ' section takes the parent of the first of these and a sort order one past
                    ' their highest; with none it becomes a root item.
                    Dim level1Items = mForm.GetTreeOutlineItems.Where(Function(t) t.ID <> item.ID AndAlso (t.Parent Is Nothing OrElse t.Parent.Parent Is Nothing)).ToArray
                    If level1Items.IsEmpty Then
                        item.Parent = Nothing
                    Else
                        item.Parent = level1Items(0).Parent
                        item.RelativeSortOrder = level1Items.Max(Function(o) o.RelativeSortOrder) + 1
                    End If
                    item.Name = "Public Speakers"
                    Return item
                End If
            End If
        End If
    End Function

    Public Function WasItemFilled(ByVal speaker As SpeakerSignupOutlineView) As Boolean Implements ISpeakerAutofiller.WasItemFilled
        ' A speaker whose only item is marked WasRemoved gives False here, yet CanAutoFill still
        ' finds that item and refuses to fill.
        Return mForm.GetTreeOutlineItems.FirstOrDefault(Function(o) Not o.WasRemoved AndAlso o.ChildType = M2Table.SpeakerSignup AndAlso o.ChildID = speaker.ID) IsNot Nothing
    End Function

    Private Function WasItemFilled(ByVal speaker As SpeakerSignupItemOutlineView) As Boolean Implements ISpeakerAutofiller.WasItemFilled
        Return False
    End Function

    Public Function CanAutoFill(ByVal speakerItem As SpeakerSignupItemOutlineView) As Boolean Implements ISpeakerAutofiller.CanAutoFill
        Return False
    End Function

    Public Function CanAutoFill(ByVal speaker As SpeakerSignupOutlineView) As Boolean Implements ISpeakerAutofiller.CanAutoFill
        ' The name becomes both the child entity's name and the item title, so a blank or
        ' whitespace name is refused.
        If speaker Is Nothing OrElse M2Common.Util.IsNullOrEmptyOrWhitespace(speaker.ContactInfo.Name) OrElse speaker.Deleted Then Return False
        Return GetMatchingOutlineItem(speaker, False, False) Is Nothing
    End Function

    ''' <summary>
    ''' Fill raises this once per new item with the speaker view; the item-based members never raise
    ''' it.
    ''' </summary>
    Public Event ItemFilled(ByVal sender As Object, ByVal args As AutoFillEventArgs) Implements ISpeakerAutofiller.ItemFilled
End Class
