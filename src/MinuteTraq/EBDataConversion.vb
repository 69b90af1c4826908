' Imports EBoardroom = EBoardroom  ' (clashes with the namespace EBoardroom; the namespace itself serves)
Imports MinuteTraqMisc
Imports ElteVia.PresentationModels.SpeakerSignupModels

''' <summary>
''' Converts speaker-signup data between the EBoardroom message classes and the local presentation
''' and dataset models. Incoming request messages become outline views whose IDs, meeting and item
''' titles come from the supplied SpeakerSignupHandler rather than the message. Item lists are
''' turned into agenda or minutes items, and create models are packed into a wrapped request
''' message. Outline views are written into the dataset through GetOrCreateDataRow. The module keeps
''' no state of its own.
''' </summary>
Public Module EBDataConversion
#Region "SpeakerSignup"
    Public Function ToOutlineView(ByVal request As Global.EBoardroom.Messages.SpeakerSignupRequestMessage, ByVal speakerHandler As SpeakerSignupHandler) As SpeakerSignupOutlineView
        Dim speaker As New SpeakerSignupOutlineView
        ' The speaker ID must be set before the items are converted, because each item copies
        ' speaker.ID into its SpeakerID; if these steps were reordered, the items would get the
        ' default ID.
        speaker.ID = speakerHandler.SpeakerCollection.NextNewID

        speaker.Comment = request.Comment
        speaker.ContactInfo.Name = request.Name
        speaker.ContactInfo.Phone = request.Phone
        speaker.ContactInfo.Address = request.Address
        ' Each message item goes through the item overload below, which receives this partly built
        ' speaker.
        speaker.Items = request.Items.Select(Function(i) ToOutlineView(i, speaker, speakerHandler)).ToList
        speaker.Date = request.Created
        ' The meeting comes from the handler's current meeting, because the request message
        ' carries no meeting.
        speaker.Meeting = New MinuteTraqMisc.LookupModels.Lookup(speakerHandler.CurrentMeetingID)
        Return speaker
    End Function

    Public Function ToOutlineView(ByVal item As Global.EBoardroom.Messages.SpeakerSignupItem, ByVal speaker As SpeakerSignupOutlineView, ByVal speakerHandler As SpeakerSignupHandler) As SpeakerSignupItemOutlineView
        Dim speakerItem As New SpeakerSignupItemOutlineView
        ' The handler assigns every item its own new ID, so items in one request never share an ID
        ' taken from the message.
        speakerHandler.AssignNextNewOutlineItemID(speakerItem)

        speakerItem.SpeakerID = speaker.ID

        speakerItem.Details.Comments = item.Comment
        speakerItem.Details.SpeakerApproves = item.SpeakerApproves
        ' The title is looked up through the handler, because outgoing messages carry only the
        ' minutes item ID (see ToMessageWrapper).
        speakerItem.Details.MinutesItem = New MinuteTraqMisc.LookupModels.Lookup(item.MinutesItemID, speakerHandler.GetItemTitle(item.MinutesItemID))

        Return speakerItem
    End Function

    Public Function ToPresentationModel(ByVal message As Global.EBoardroom.Messages.SpeakerSignupItemsMessage) As SpeakerSignupInfoModel
        Dim model As New SpeakerSignupInfoModel
        With model
            .Items = M2Common.Util.SelectArray(message.Items, Function(i) ToAgendaMinutesItem(i))
        End With
        Return model
    End Function

    ''' <summary>
    ''' The lookup is typed to the AgendaMinutes table, so the message's MinutesItemID is read as an
    ''' agenda or minutes key.
    ''' </summary>
    Public Function ToAgendaMinutesItem(ByVal item As Global.EBoardroom.Messages.ItemForSpeakerSignup) As ElteVia.PresentationModels.OutlineModels.AgendaOrMinutesItem
        Return New ElteVia.PresentationModels.OutlineModels.AgendaOrMinutesItem With
               {.Item = New MinuteTraqMisc.LookupModels.TypedLookup(item.MinutesItemID, MinuteTraqMisc.Enums.M2Table.AgendaMinutes),
                .Title = item.Title,
                .ItemType = item.ItemType}
    End Function

    Public Function ToMessageWrapper(ByVal speaker As SpeakerSignupCreateModel) As Global.EBoardroom.Messages.MessageWrapper
        Dim message As New Global.EBoardroom.Messages.SpeakerSignupRequestMessage
        With message
            .Name = speaker.ContactInfo.Name
            .Address = speaker.ContactInfo.Address
            .Phone = speaker.ContactInfo.Phone
            .Comment = speaker.Comment
            ' The creation time is stamped here, when the message is built, and ToOutlineView
            ' later copies it into speaker.Date.
            .Created = Date.Now

            ' Only the ID of each minutes item is sent, and its title is dropped.
            .Items = M2Common.Util.SelectArray(speaker.Items, Function(i) New Global.EBoardroom.Messages.SpeakerSignupItem With
                                          {.Comment = i.Comments,
                                           .SpeakerApproves = i.SpeakerApproves,
                                           .MinutesItemID = i.MinutesItem.ID
                                           })
        End With
        Return New Global.EBoardroom.Messages.MessageWrapper(Global.EBoardroom.EBMessageType.SpeakerSignupRequest, message)
    End Function

    Public Function GetOrCreateDataRow(ByVal speaker As SpeakerSignupOutlineView, ByVal ds As M2Common.DB) As M2Common.DB_1_0.SpeakerSignupRow
        ' The lookup is by the outline ID. If no row is found, a new row is added to the table
        ' before it is filled, so the returned row always belongs to the SpeakerSignup table.
        ' Calling this again with the same ID updates that row instead of adding a second one.
        Dim row As M2Common.DB_1_0.SpeakerSignupRow = DirectCast(ds, M2Common.DB_1_0).SpeakerSignup.FindBySpeakerSignupID(speaker.ID)

        If row Is Nothing Then
            row = DirectCast(ds, M2Common.DB_1_0).SpeakerSignup.NewSpeakerSignupRow
            DirectCast(ds, M2Common.DB_1_0).SpeakerSignup.AddSpeakerSignupRow(row)
        End If

        speaker.FillInto(row)

        Return row
    End Function
#End Region
End Module
