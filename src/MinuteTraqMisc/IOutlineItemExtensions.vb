' Extension methods over IOutlineItem that walk the outline tree through Parent and Children to
' answer ancestry, matching, speaker-signup and comment-file questions, renumber sort orders and
' build outline numbers. Numbering is the main path. GetOutlineNumber takes the root-first path
' and asks GetImmediateOutlineNumber for each node. That method combines CalculatePosition
' (numbered earlier siblings, continued across older uncles when the parent does not number
' normally) with CalculateOutlineFormat (the explicit format, or one picked from item type,
' sibling sections and depth). RecalcTreeGlobalSortOrders rewrites GlobalSortOrder in preorder
' from the topmost ancestor.
Imports System.Runtime.CompilerServices
Imports M2Common

Public Module IOutlineItemExtensions

    <Extension>
    Public Function DoNotNumber(item As IOutlineItem) As Boolean
        Return item.FormatInfo.DoNotNumber
    End Function

    <Extension>
    Public Function ContinuousNumbering(item As IOutlineItem) As Boolean
        Return item.FormatInfo.ContinuousNumbering
    End Function


    <Extension>
    Public Function IsDescendantOf(item As IOutlineItem, possibleAncestor As IOutlineItem) As Boolean
        ' Only ancestors are checked, not the item itself, so an item is never its own descendant;
        ' matching uses Equals rather than IsEqualTo.
        Return GetFullPath(item, False, False).Any(Function(i) i.Equals(possibleAncestor))
    End Function

    <Extension>
    Public Function IsNullOrEmpty(item As IOutlineItem) As Boolean
        ' An ID of 0 counts as empty, which includes an OutlineRoot wrapper since its ID is always
        ' 0.
        Return (item Is Nothing OrElse item.ID = 0)
    End Function

    <Extension>
    Public Function IsEqualTo(itemA As IOutlineItem, itemB As IOutlineItem) As Boolean
        Return (itemA.ID = itemB.ID AndAlso itemA.ItemType = itemB.ItemType)
    End Function

    <Extension>
    Public Function IsMatch(itemA As IOutlineItem, itemB As IOutlineItem) As Boolean
        If (itemA Is Nothing OrElse itemB Is Nothing) Then
            Return False
        End If
        Dim child As INamedItem = itemA.Child
        Dim otherChild As INamedItem = itemB.Child
        ' Both linked: same child ID. Neither linked: same title, where two Nothing titles compare
        ' equal under VB string "=". One linked, one not: no match.
        If (child Is Nothing Or otherChild Is Nothing) Then
            'Can only match if one does not have a link
            If (child Is Nothing And otherChild Is Nothing) Then
                Return GetItemTitle(itemA) = GetItemTitle(itemB)
            Else
                Return False
            End If
        Else
            Return (child.ID = otherChild.ID)
        End If
    End Function


    <Extension>
    Public Function IsFolder(item As IOutlineItem) As Boolean
        ' Only Section and ConsentAgenda items count as folders; a Nothing item is not one.
        Return (item IsNot Nothing AndAlso (item.ItemType = Enums.MinutesItemType.Section Or item.ItemType = Enums.MinutesItemType.ConsentAgenda))
    End Function


    <Extension>
    Public Function GetFullPath(item As IOutlineItem, rootFirst As Boolean, includeThisNode As Boolean) As IEnumerable(Of IOutlineItem)
        ' Collects nearest-first while climbing Parent links, then reverses if asked. For C under
        ' B under A, (False, False) gives B, A and (True, True) gives A, B, C.
        Dim list As New List(Of IOutlineItem)
        If (includeThisNode AndAlso item IsNot Nothing) Then
            list.Add(item)
        End If
        While (item IsNot Nothing)
            item = item.Parent
            If (item IsNot Nothing) Then
                list.Add(item)
            End If
        End While
        If (rootFirst) Then
            list.Reverse()
        End If
        Return list
    End Function


    <Extension>
    Public Function GetFirstAncestor(item As IOutlineItem, predicate As Func(Of IOutlineItem, Boolean)) As IOutlineItem
        ' Searches nearest ancestor first and excludes the item itself, returning Nothing when no
        ' ancestor matches.
        Return GetFullPath(item, False, False).FirstOrDefault(predicate)
    End Function


    <Extension>
    Public Function CanSelectForSpeakerSignup(item As IOutlineItem) As Boolean
        ' Checks run in order: Nothing or removed items are refused; a folder whose own policy is
        ' section-only is accepted; any item flagged as signup default is accepted. Otherwise only
        ' resolutions, public hearings and communications can qualify.
        If (item Is Nothing) Then
            Return False
        ElseIf (item.WasRemoved) Then
            Return False
        ElseIf (item.IsFolder()) Then
            If (item.SpeakerSignupPolicy = Enums.SpeakerSignupPolicy.AllowSignupOnSectionOnly) Then
                Return True
            End If
        End If
        If (item.IsSpeakerSignupDefault) Then
            Return True
        End If
        Select Case (item.ItemType)
            Case Enums.MinutesItemType.Resolution, Enums.MinutesItemType.PublicHearing, Enums.MinutesItemType.Communication
                ' The nearest ancestor with any policy set decides, so a closer section-only
                ' ancestor blocks signup even when a higher ancestor allows items in its section.
                Dim signupInfoItem As IOutlineItem = GetFirstAncestor(item,
                                                                      Function(i) i.SpeakerSignupPolicy.HasValue)
                Return (signupInfoItem IsNot Nothing AndAlso signupInfoItem.SpeakerSignupPolicy.Value = Enums.SpeakerSignupPolicy.AllowSignupOnItemsInSection)
            Case Else
                'all other cases
                Return False
        End Select
    End Function


    <Extension>
    Public Function GetItemTitle(item As IOutlineItem) As String
        ' An override title takes precedence over the linked child's name; with neither, the title
        ' is Nothing.
        If (Util.NotNullOrEmpty(item.OverrideTitle)) Then
            Return item.OverrideTitle
        ElseIf (item.Child IsNot Nothing) Then
            Return item.Child.Name
        Else
            Return Nothing
        End If
    End Function

    <Extension>
    Public Function GetUncles(item As IOutlineItem) As IEnumerable(Of IOutlineItem)
        ' Uncles are all of the grandparent's children, so the list includes the parent itself;
        ' top-level items and their direct children get Nothing rather than an empty list.
        If (item.Parent Is Nothing) Then
            Return Nothing
        ElseIf (item.Parent.Parent Is Nothing) Then
            Return Nothing
        Else
            Return item.Parent.Parent.Children
        End If
    End Function

    <Extension>
    Public Function GetOlderUncles(oItem As IOutlineItem) As IEnumerable(Of IOutlineItem)
        Dim list As New List(Of IOutlineItem)
        ' A parent that is Nothing or has ID 0 yields an empty list, so items directly under an
        ' OutlineRoot have no older uncles.
        If IsNullOrEmpty(oItem.Parent) Then Return list

        Dim grand As IOutlineItem = oItem.Parent.Parent
        If grand IsNot Nothing Then

            For Each uncle As IOutlineItem In grand.Children
                If (Not oItem.Parent.Equals(uncle)) AndAlso uncle.RelativeSortOrder < oItem.Parent.RelativeSortOrder Then
                    list.Add(uncle)
                End If
            Next
        End If

        ' Nearest first: with the parent at order 3 and uncles at 1, 2 and 5, the result is 2 then
        ' 1.
        Return list.OrderByDescending(Function(o) o.RelativeSortOrder)
    End Function

    <Extension>
    Public Function GetCommentsFileFormat(item As IOutlineItem, defaultFormat As String) As String
        If (item.ClerkComments Is Nothing) Then
            Return defaultFormat
        Else
            Return M2Common.Util.Ne(item.ClerkComments.Format, defaultFormat)
        End If
    End Function

    <Extension>
    Public Function GetCommentsFileBytes(item As IOutlineItem, localFileHelper As ILocalFileHelperService) As Byte()
        ' Tried in order: no comments gives an empty array, then the in-memory legacy bytes, then
        ' the file located by data file type, item ID and format. A missing file also gives an
        ' empty array, so the result is never Nothing.
        If (item.ClerkComments Is Nothing) Then
            Return New Byte() {}
        ElseIf (Not Util.IsEmpty(item.ClerkComments.FileDataForLegacyUse)) Then
            Return item.ClerkComments.FileDataForLegacyUse
        Else
            Dim path As String = localFileHelper.GetDataFilePath(item.ClerkComments.DataFileType, item.ID, item.ClerkComments.Format)
            If Not IO.File.Exists(path) Then Return New Byte() {}
            Return IO.File.ReadAllBytes(path)
        End If
    End Function


    <Extension>
    Public Function FindOutlineItem(outline As IEnumerable(Of IOutlineItem), child As IEntity) As IOutlineItem
        ' Both the child ID and its table type must match, so equal IDs from different tables are
        ' not confused; the result is Nothing when nothing matches.
        Return outline.FirstOrDefault(Function(o) IWithSingleChildExtensions.ChildID(o) = child.ID AndAlso
                                        IWithSingleChildExtensions.ChildType(o) = IEntityExtensions.TableType(child))
    End Function

    <Extension>
    Public Function GetNextItemNum(parent As IOutlineItem) As Short
        ' The next number is one past the highest child RelativeSortOrder: children at 1, 2 and 5
        ' give 6, and no children or no parent give 1.
        If (parent Is Nothing) Then
            Return 1
        Else
            Return Util.MaxOrDefault(Util.Ne(parent.Children).Select(Function(c) c.RelativeSortOrder), CShort(0)) + 1
        End If
    End Function

    <Extension>
    Public Function IsRoot(item As IOutlineItem) As Boolean
        Return (item Is Nothing OrElse item.Parent Is Nothing)
    End Function


    <Extension>
    Public Sub RecalcTreeGlobalSortOrders(item As IOutlineItem)
        ' Always renumbers the whole tree, recursing up to the topmost ancestor first, so calling
        ' this on any node produces the same result.
        If (item.Parent IsNot Nothing) Then
            RecalcTreeGlobalSortOrders(item.Parent)
        Else
            Dim counter As Short = 1
            For Each node As IOutlineItem In item.PreorderTraverse()
                node.GlobalSortOrder = counter
                counter += 1
            Next
        End If

    End Sub

    <Extension>
    Public Function PreorderTraverse(root As IOutlineItem) As IEnumerable(Of IOutlineItem)
        ' The root comes first and each node precedes its children, which are taken in
        ' RelativeSortOrder. Root, A(1) holding A1, and B(2) give root, A, A1, B.
        Dim list As New List(Of IOutlineItem)
        PreorderTraverse(root, list)
        Return list
    End Function

    ''' <summary>
    ''' Appends into the shared list; the public overload ignores this return value.
    ''' </summary>
    Private Function PreorderTraverse(root As IOutlineItem, list As List(Of IOutlineItem)) As IEnumerable(Of IOutlineItem)
        list.Add(root)
        For Each child As IOutlineItem In root.Children.OrderBy(Function(r) r.RelativeSortOrder)
            PreorderTraverse(child, list)
        Next
        Return list
    End Function

    <Extension>
    Public Function CalculateOutlineFormat(item As IOutlineItem) As Enums.OutlineFormat
        If (item Is Nothing) Then
            Return Enums.OutlineFormat.None
        ElseIf (item.Parent Is Nothing) Then
            Return Enums.OutlineFormat.None
        Else
            ' When the parent does not number, the format is borrowed from the first numbering
            ' uncle in the order Children yields them. The parent itself is among the uncles but
            ' is skipped here because it does not number.
            Dim format As OutlineFormatInfo = item.Parent.FormatInfo
            If (format.DoNotNumber) Then
                'We do not follow uncle_do_not_numbers--we always get the first ancestor that's allowed to num kittens.
                Dim uncle As IOutlineItem = Util.Ne(GetUncles(item)).FirstOrDefault(Function(u) Not u.FormatInfo.DoNotNumber)
                If (uncle Is Nothing) Then
                    'Automatic fell through--default to parent
                    uncle = item.Parent
                End If
                format = uncle.FormatInfo
            End If
            ' An explicit format always wins; Automatic picks lowercase letters for attachments
            ' and numbers for other non-section items.
            If (format.OutlineFormat <> Enums.OutlineFormat.Automatic) Then
                Return format.OutlineFormat
            ElseIf (item.ItemType = Enums.MinutesItemType.Attachment) Then
                Return Enums.OutlineFormat.LetterLower
            ElseIf (item.ItemType <> Enums.MinutesItemType.Section) Then
                Return Enums.OutlineFormat.Number
            Else
                'Item itself is folder
                For Each uncle As IOutlineItem In Util.Ne(GetUncles(item)).Where(Function(u) u.ItemType = Enums.MinutesItemType.Section _
                                                                                  AndAlso u.RelativeSortOrder >= item.Parent.RelativeSortOrder) _
                                                                     .OrderBy(Function(u) u.RelativeSortOrder).ToArray()
                    ' For a section item, sibling sections of the parent are scanned in sort order
                    ' from the parent onward, stopping at the first later one that numbers itself.
                    ' If the parent or any non-numbering section after it holds a numbered
                    ' non-section child, this section is numbered like an item.
                    If (uncle.ID <> item.Parent.ID AndAlso Not uncle.FormatInfo.DoNotNumber) Then
                        Exit For
                    End If
                    If (uncle.Children.Where(Function(m) m.ItemType <> Enums.MinutesItemType.Section AndAlso
                                                Not m.FormatInfo.DoNotNumber _
                                            ).OrderBy(Function(o) o.RelativeSortOrder).FirstOrDefault() IsNot Nothing) Then
                        Return Enums.OutlineFormat.Number
                    End If
                Next
                '10/10/14--part of version 10 update.  fallback for outline style letters is now chained
                Select Case GetDepth(item) - 1
                    ' Otherwise the style follows the count of ancestors (depth minus one): 1
                    ' gives uppercase Roman, 2 uppercase letters, 3 lowercase Roman, 4 uppercase
                    ' letters again, alternating from there.
                    Case 0
                        Return Enums.OutlineFormat.None
                    Case 1
                        Return Enums.OutlineFormat.RomanNumeralUpper
                    Case Else
                        If (GetDepth(item) - 1) Mod 2 = 0 Then
                            Return Enums.OutlineFormat.LetterUpper
                        Else
                            Return Enums.OutlineFormat.RomanNumeralLower
                        End If
                End Select
            End If
        End If
    End Function
    <Extension>
    Public Function GetDepth(item As IOutlineItem) As Integer
        ' Counts the item plus every ancestor including the root, so an item under A under the
        ' root has depth 3.
        Return Util.Ne(GetFullPath(item, False, True)).Count()
    End Function
    <Extension>
    Public Function GetOutlineNumber(item As IOutlineItem, Optional replaceRomanNumerals As Boolean = False) As String
        ' Every node on the root-first path contributes its own number, and the parts are filtered
        ' by WhereNotEmpty before being joined with ".". The root's position is 0, so its part is
        ' always empty or Nothing; a section "II" holding item "3" gives "II.3".
        Return Util.StringJoin( _
            Util.WhereNotEmpty( _
                GetFullPath(item, True, True).Select(Function(i) GetImmediateOutlineNumber(i, replaceRomanNumerals)) _
            ), _
            "." _
        )
    End Function


    <Extension>
    Public Function GetTitleWithOutlineNum(item As IOutlineItem, Optional replaceRomanNumerals As Boolean = False) As String
        Dim outlineNum As String = GetOutlineNumber(item, replaceRomanNumerals)
        If (Util.NotNullOrEmpty(outlineNum)) Then
            Return outlineNum + " " + GetItemTitle(item)
        Else
            Return GetItemTitle(item)
        End If
    End Function

    <Extension>
    Public Function GetOutlineNumWithSeparator(item As IOutlineItem) As String
        ' Uses only this node's own part, not the full path; for example "B. ".
        Dim outlineNum As String = GetImmediateOutlineNumber(item, False)
        If (Util.NotNullOrEmpty(outlineNum)) Then
            outlineNum += ". "
        End If
        Return Util.Ne(outlineNum, "")
    End Function

    Private Function CalculatePosition(item As IOutlineItem, Optional originalItem As IOutlineItem = Nothing) As Integer
        Dim defaultPosition As Integer = 0
        ' The position is one plus the number of numbered siblings with a lower RelativeSortOrder.
        ' The strict "<" excludes the item itself. With no parent it stays 0.
        If (item.Parent IsNot Nothing) Then
            'Get the number of just plain old siblings that come before.
            defaultPosition = item.Parent.Children.Where(Function(i) i IsNot Nothing AndAlso
                                                Not i.FormatInfo.DoNotNumber AndAlso
                                                i.RelativeSortOrder < item.RelativeSortOrder) _
                                    .Count() + 1
        End If
        If (item.ItemType = Enums.MinutesItemType.Attachment) Then
            'Already includes the parent
            Return defaultPosition
        ElseIf (item.Parent Is Nothing OrElse (Not item.Parent.FormatInfo.DoNotNumber AndAlso Not item.Parent.FormatInfo.ContinuousNumbering)) Then
            Return defaultPosition
        ElseIf (item.Equals(originalItem)) Then
            'Since we can never have parent.do_not_number=true and parent.continuous_numbering = true, the peer calls from now on will have same
            'break condition
            Return defaultPosition
        Else
            ' The parent does not number or numbers continuously, so counting carries on from
            ' older uncles. If the parent's previous sibling A ends with a numbered child at
            ' position 3 and this is the first numbered item in the parent, the result is 3 + 1 =
            ' 4.
            Dim cousin As IOutlineItem = Nothing
            ' Uncles are visited nearest first. The search ends at the first uncle with a
            ' qualifying child, or at the first uncle that numbers normally, because numbering
            ' restarts there.
            For Each uncle As IOutlineItem In Util.Ne(GetOlderUncles(item))
                cousin = GetCousinForCalcPosition(uncle, item)
                If (cousin IsNot Nothing) Then
                    Exit For
                End If
                If (Not uncle.FormatInfo.DoNotNumber AndAlso Not uncle.FormatInfo.ContinuousNumbering) Then
                    Exit For
                End If
            Next
            If (cousin Is Nothing) Then
                Return defaultPosition
            Else
                ' The first call in a chain records itself so that the recursion stops once it
                ' comes back to the starting item.
                If (originalItem Is Nothing) Then
                    originalItem = item
                End If
                Return CalculatePosition(cousin, originalItem) + defaultPosition
            End If
        End If
    End Function

    Private Function GetCousinForCalcPosition(uncle As IOutlineItem, currentItem As IOutlineItem) As IOutlineItem
        ' Picks the child with the highest RelativeSortOrder that numbers, is not an attachment
        ' and is not the item being positioned; the result is Nothing if there is none.
        Dim cousin As IOutlineItem = Nothing
        For Each child As IOutlineItem In uncle.Children
            If (Not child.FormatInfo.DoNotNumber AndAlso Not child.ItemType = Enums.MinutesItemType.Attachment AndAlso Not child.Equals(currentItem)) Then
                If (cousin Is Nothing OrElse child.RelativeSortOrder > cousin.RelativeSortOrder) Then
                    cousin = child
                End If
            End If
        Next
        Return cousin
    End Function

    <Extension>
    Public Function GetImmediateOutlineNumber(item As IOutlineItem, Optional replaceRomanNumerals As Boolean = False) As String
        ' A non-numbering item returns Nothing, while a zero position or a None format returns
        ' String.Empty. The position is computed before the format.
        If (item.FormatInfo.DoNotNumber = True) Then
            Return Nothing
        End If

        Dim num As Integer = CalculatePosition(item)
        If (num = 0) Then
            Return String.Empty
        End If

        Dim format As Enums.OutlineFormat = CalculateOutlineFormat(item)
        If (format = Enums.OutlineFormat.None) Then
            Return String.Empty
        ElseIf (replaceRomanNumerals AndAlso (format = Enums.OutlineFormat.RomanNumeralLower Or format = Enums.OutlineFormat.RomanNumeralUpper)) Then
            Return num.ToString()
        Else
            Return OutlineUtil.NumToOutlineFormat(num, format)
        End If
    End Function

End Module
