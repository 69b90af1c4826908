' Fills speaker sign-up items into the outline at the agenda or minutes item that each sign-up
' item names, and falls back to a default-section filler for speakers that have no live items. The
' form's TableType decides which pair of flag and sort fields is used, Agenda or Minutes. A flag
' of Nothing means undecided, True means filled, and False is an opt-out that blocks later fills.
' Filling sets the flag to True, gives the item a next item number if it has none, and adds a
' virtual outline item under the target; removing sets the flag to False. Every mutation brackets
' its work with BeginWork and EndWork on the form's tree inside Try/Finally.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.PresentationModels

Friend Class ItemOrSectionSpeakerAutoFiller
    Implements ISpeakerAutofiller
    ''' <summary>
    ''' Supplies the speaker collection used to batch fills and to find the speaker for a new
    ''' outline item.
    ''' </summary>
    Private mSpeakerHandler As SpeakerSignupHandler
    Private mForm As IFormWithOutline
    Public Sub New(ByVal speakerHandler As SpeakerSignupHandler, ByVal form As IFormWithOutline)
        mSpeakerHandler = speakerHandler
        mForm = form
    End Sub

    'this allows a minutes to be a direct child of a speaker
    Public ReadOnly Property AllowAddItems() As Boolean Implements ISpeakerAutofiller.AllowAddItems
        Get
            Return True
        End Get
    End Property
    Public Sub Fill(ByVal speaker As SpeakerSignupModels.SpeakerSignupOutlineView, ByVal setGlobalSortOrderOnAllItems As Boolean) Implements ISpeakerAutofiller.Fill
        ' BeginWork comes before the Try, and the early return sits inside it, so EndWork runs on
        ' every exit path.
        mForm.GetTreeOutlineItems.BeginWork()
        Try
            Dim needDefaultSection As Boolean = True

            ' Speakers that are Nothing, unnamed, deleted or already filled are skipped, and no
            ' event is raised for them.
            If Not Me.CanAutoFill(speaker) Then Return
            ' needDefaultSection stays True only when the speaker has no items that are not
            ' deleted; in that case the speaker goes to the default section instead.
            For Each o In speaker.Items.Where(Function(i) Not i.WasDeleted)
                needDefaultSection = False
                ' False skips the per-item tree refresh during a batch; only the single-item Fill
                ' overload refreshes.
                FillItem(o, False)
            Next
            If needDefaultSection Then
                Dim def = New DefaultSectionSpeakerAutoFiller(mSpeakerHandler, mForm)
                def.Fill(speaker, setGlobalSortOrderOnAllItems)
            End If
            RaiseEvent ItemFilled(Me, New AutoFillEventArgs(speaker))
        Finally
            mForm.GetTreeOutlineItems.EndWork()
        End Try
    End Sub
    Private Sub FillItem(ByVal item As SpeakerSignupModels.SpeakerSignupItemOutlineView, ByVal refreshTree As Boolean)
        mForm.GetTreeOutlineItems.BeginWork()
        Try
            ' Only an explicit False stops the fill; Nothing or True goes ahead. GetAutoFill
            ' returns Nothing for forms that are neither agendas nor minutes.
            If GetAutoFill(item) IsNot Nothing AndAlso GetAutoFill(item).Value = False Then Return 'don't do anything
            SetAutofill(item, True)
            If refreshTree Then mForm.RefreshTree()
            RaiseEvent ItemFilled(Me, New AutoFillEventArgs(item))
        Finally
            mForm.GetTreeOutlineItems.EndWork()
        End Try
    End Sub
    Public Sub Fill(ByVal item As SpeakerSignupModels.SpeakerSignupItemOutlineView) Implements ISpeakerAutofiller.Fill
        FillItem(item, True)
    End Sub
    Public Sub FillAll() Implements ISpeakerAutofiller.FillAll
        mForm.GetTreeOutlineItems.BeginWork()
        Try
            Dim l = mSpeakerHandler.SpeakerCollection
            If l IsNot Nothing AndAlso l.Any() Then
                ' Only the last speaker that goes to the default section gets True, so sort orders
                ' across the whole tree are recalculated once per batch.
                Dim lastDefault As Integer = -1
                For i As Integer = 0 To l.Count - 1
                    ' For example, with four speakers where only indexes 1 and 3 would go to the
                    ' default section, lastDefault ends at 3, so only Fill(l(3), True) passes
                    ' True. If none qualify, -1 matches no index and every call passes False.
                    If CanAutoFill(l(i)) AndAlso Not l(i).Items.Any(Function(o) Not o.WasDeleted) Then lastDefault = i
                Next
                For i As Integer = 0 To l.Count - 1
                    Fill(l(i), i = lastDefault)
                Next
            End If
        Finally
            mForm.GetTreeOutlineItems.EndWork()
        End Try
    End Sub
    Public Sub Remove(ByVal speaker As SpeakerSignupModels.SpeakerSignupOutlineView) Implements ISpeakerAutofiller.Remove
        Me.mForm.GetTreeOutlineItems.BeginWork()
        Try
            speaker.Deleted = True  ' If a speaker is removed then make sure that they are marked for delete
            ' Every item is unflagged, deleted ones included, and then the default filler is asked
            ' to remove the speaker too, in case it was placed there.
            For Each o In speaker.Items
                Remove(o)
            Next
            Dim def = New DefaultSectionSpeakerAutoFiller(mSpeakerHandler, mForm)
            def.Remove(speaker)
        Finally
            mForm.GetTreeOutlineItems.EndWork()
        End Try
    End Sub
    Public Sub Remove(ByVal item As SpeakerSignupModels.SpeakerSignupItemOutlineView) Implements ISpeakerAutofiller.Remove
        mForm.GetTreeOutlineItems.BeginWork()
        Try
            SetAutofill(item, False)
        Finally
            mForm.GetTreeOutlineItems.EndWork()
        End Try
    End Sub

    Public Function GetAutoFill(ByVal item As SpeakerSignupModels.SpeakerSignupItemOutlineView) As Boolean?
        If mForm.TableType = Enums.M2Table.Agenda Then
            Return item.AutofillAgenda
        ElseIf mForm.TableType = Enums.M2Table.Minutes Then
            Return item.AutofillMinutes
        Else
            Return Nothing
        End If
    End Function

    Private Sub SetAutofill(ByVal item As SpeakerSignupModels.SpeakerSignupItemOutlineView, ByVal value As Boolean?)
        ' Stays Nothing unless a target is looked up, which happens only when value is True and no
        ' positive sort was already set. So a preset sort adds no virtual item here.
        Dim outlineItem As IOutlineItem = Nothing
        If mForm.TableType = Enums.M2Table.Agenda Then
            item.AutofillAgenda = value
            If value Then
                ' Nothing, 0 and negative sorts all count as unset and get the target's next item
                ' number.
                If Not item.AgendaSort.GetValueOrDefault > 0 Then
                    outlineItem = mForm.GetTreeOutlineItems.FindByID(item.Details.AgendaItem.IDOrDefault(0), False)
                    item.AgendaSort = outlineItem.GetNextItemNum()
                End If
            End If
        ElseIf mForm.TableType = Enums.M2Table.Minutes Then
            item.AutofillMinutes = value
            If value Then
                If Not item.MinutesSort.GetValueOrDefault > 0 Then
                    outlineItem = mForm.GetTreeOutlineItems.FindByID(item.Details.MinutesItem.IDOrDefault(0), False)
                    item.MinutesSort = outlineItem.GetNextItemNum()
                End If
            End If
        End If
        If outlineItem IsNot Nothing Then
            Dim speakerOutline = New SpeakerSignupOutlineItem(item, mSpeakerHandler.SpeakerCollection.FindByID(item.SpeakerID), outlineItem, mForm.TableType)
            mForm.GetTreeOutlineItems.AddVirtualItem(speakerOutline)
        End If
    End Sub

    Public Function WasSpeakerFilled(ByVal speaker As SpeakerSignupModels.SpeakerSignupOutlineView) As Boolean
        ' A speaker already present as a child in the tree counts as filled, whatever its item
        ' flags say.
        If mForm.GetTreeOutlineItems.FindByChildID(speaker.ID, Enums.M2Table.SpeakerSignup) IsNot Nothing Then Return True
        If mForm.TableType = Enums.M2Table.Agenda Then
            ' Only items whose SpeakerID matches the speaker are counted, and a Nothing flag
            ' counts as not filled. Any form other than an agenda uses the Minutes flags.
            Return speaker.Items.Any(Function(o) If(o.SpeakerID = speaker.ID, o.AutofillAgenda.GetValueOrDefault(), False))
        Else
            Return speaker.Items.Any(Function(o) If(o.SpeakerID = speaker.ID, o.AutofillMinutes.GetValueOrDefault(), False))
        End If
    End Function

    Private Function isp_WasItemFilled(ByVal speaker As SpeakerSignupModels.SpeakerSignupOutlineView) As Boolean Implements ISpeakerAutofiller.WasItemFilled
        Return WasSpeakerFilled(speaker)
    End Function
    Private Function isp_WasItemFilled1(ByVal speaker As SpeakerSignupModels.SpeakerSignupItemOutlineView) As Boolean Implements ISpeakerAutofiller.WasItemFilled
        ' An item counts as filled only when its flag is True; Nothing counts as not filled.
        Return If(mForm.TableType = Enums.M2Table.Agenda, speaker.AutofillAgenda, speaker.AutofillMinutes).GetValueOrDefault()
    End Function
    ''' <summary>
    ''' Determines if the Autofill Agenda or Minutes flag has not yet been selected
    ''' </summary>
    Public Function CanAutoFill(ByVal speakerItem As SpeakerSignupModels.SpeakerSignupItemOutlineView) As Boolean Implements ISpeakerAutofiller.CanAutoFill
        If mForm.TableType = Enums.M2Table.Agenda Then
            ' Any explicit value, True or False, blocks a fill. Unlike GetAutoFill, every form
            ' other than an agenda falls to the Minutes flag.
            Return Not speakerItem.AutofillAgenda.HasValue
        Else
            Return Not speakerItem.AutofillMinutes.HasValue
        End If
    End Function
    Public Function CanAutoFill(speaker As SpeakerSignupModels.SpeakerSignupOutlineView) As Boolean Implements ISpeakerAutofiller.CanAutoFill
        ' speaker.ContactInfo must not be Nothing. A name that is empty or only whitespace blocks
        ' the fill.
        Return speaker IsNot Nothing AndAlso
               Not M2Common.Util.IsNullOrEmptyOrWhitespace(speaker.ContactInfo.Name) AndAlso
               Not speaker.Deleted AndAlso
               Not WasSpeakerFilled(speaker)
    End Function

    ''' <summary>
    ''' Indicates that an agenda or minutes item was successfuly added for a speaker
    ''' </summary>
    Public Event ItemFilled(ByVal sender As Object, ByVal e As AutoFillEventArgs) Implements ISpeakerAutofiller.ItemFilled
End Class
