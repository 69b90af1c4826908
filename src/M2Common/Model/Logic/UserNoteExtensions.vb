Imports M2Common.Model.Abstraction

Namespace Model.Logic
''' <summary>
''' Summary description for UserNoteExtensions
''' </summary>
Public Module UserNoteExtensions

#Region " UserCommentRow to UserNote view model "

  ''' <summary> Creates a <see cref="UserNoteDetail"/> detail view model from a user comment row. </summary>
  ''' <param name="oRow">A user comment data row</param>
  ''' <returns>A new review detail view model</returns>
  <System.Runtime.CompilerServices.Extension()> _
  Public Function ToDetailModel(ByVal oRow As DB_1_0.UserCommentRow) As UserNoteDetail

    ' Nothing in gives Nothing out, so callers can map optional rows without checking first.
    If oRow Is Nothing Then
      Return Nothing
    End If

    ' If the commenter is not in the same dataset, oUser is Nothing and is passed to ToLookup as
    ' it is.
    Dim oUser As DB_1_0.UserAccountRow = oRow.DS.UserAccount.FindByUserID(oRow.UserID)

    Dim oData As UserNoteDetail = New UserNoteDetail() With _
    {
      .Creator = MappingHelper.ToLookup(Of Abstraction.UserLookup)(oUser),
      .ReferencedItem = MappingHelper.GetChildAsTypedLookup(oRow),
      .ID = oRow.UserCommentID,
      .Text = oRow.Comment
    }

    Return oData
  End Function

  ''' <summary> Creates a <see cref="UserNoteDetail"/> detail view model from a user comment row. </summary>
  ''' <param name="oRow">A user comment data row</param>
  ''' <returns>A new review detail view model</returns>
  <System.Runtime.CompilerServices.Extension()> _
  Public Function ToView(ByVal oRow As DB_1_0.UserCommentRow) As UserNoteDetail
    ' Alias of ToDetailModel, so both give the same view model.
    Return oRow.ToDetailModel
  End Function


  ''' <summary>
  ''' Creates a user note record from the supplied data model.
  ''' </summary>
  ''' <param name="oTable">Table where new row will be added when if a new record is being created.</param>
  ''' <param name="oData">User note abstraction data.</param>
  ''' <param name="Meeting">Meeting detail for note if an existing record is not matched.</param>
  ''' <param name="fFindExistingRow">Find an appropriate record ID already exists.</param>
  ''' <param name="fCreateNewRow">Create a new record row.  It may not be added to the table though.</param>
  ''' <returns>A valid note row or <c>Nothing</c>.</returns>
  <System.Runtime.CompilerServices.Extension()> _
  Public Function FromAbstraction _
    (
      ByVal oTable As DB_1_0.UserCommentDataTable,
      ByVal oData As UserNoteDetail,
      ByVal Meeting As MeetingDetail,
      ByVal fFindExistingRow As Boolean,
      ByVal fCreateNewRow As Boolean
    ) As DB_1_0.UserCommentRow
    Try
      Dim oRow As DB_1_0.UserCommentRow = Nothing

      If fFindExistingRow Then
        oRow = oTable.FindByUserCommentID(oData.ID)
      End If

      ' The new row is added to the table at once, so it stays in the table even if a later
      ' assignment fails. Created is set only here, while Updated is set on every save.
      If oRow Is Nothing AndAlso fCreateNewRow Then
        oRow = oTable.NewUserCommentRow()
        oTable.AddUserCommentRow(oRow)
        oRow.Created = DateTime.Now
      End If

      If oRow IsNot Nothing Then
        oRow.Updated = DateTime.Now
        oRow.Child = oData.ReferencedItem
        ' The owner is always set to the current user, which replaces the UserID of a matched
        ' existing row.
        oRow.UserID = Main.Master.CurrentUser.UserID
        oRow.Comment = oData.Text
      End If

      Return oRow
    Catch ex As Exception
      ' Failures go to ThrowInvalidRequestError with the original exception attached. If that call
      ' returns, the function gives Nothing.
      RecordUpdateResult.ThrowInvalidRequestError("Unable to create a UserNote record from the supplied data", ex)
    End Try
    Return Nothing
  End Function

#End Region

End Module
End Namespace
