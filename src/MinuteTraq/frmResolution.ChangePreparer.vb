' Handles record-level actions on the resolution form: changing the preparer, changing the file
' type, deleting the record, summary text, and lock state. Option Compare Text makes every string
' = and <> below case-insensitive, so user-field labels such as "Ward" and "ward" count as the
' same. Each lock and clerk-lock property reads the server copy returned by ServerRecord, a lookup
' in Data.Cache.Resolution by moRecord.ResolutionID. The timLockInfo timer drives AutoLockCheck, a
' periodic RequeryLockInfo and AutoUnlock. RequeryLockInfo starts an asynchronous check whose
' callback is marshalled to the form's thread and lands in RefreshLockAndReadOnly.
Option Compare Text

#Region "Imports"

Imports MinuteTraq.GarnoDor.Controls.Drawing
Imports MinuteTraq.GarnoDor.Controls
Imports M2Common
Imports M2Common.Util
Imports M2Common.Data.Recurrence
Imports M2Common.ClientCore
Imports M2Common.Email
Imports M2Common.Main
Imports M2Common.ClientCore.Drawing
Imports M2Common.Resolution
Imports MinuteTraq.MTCUtil.StandardUtil
Imports M2Common.Util.Win32
Imports M2Common.Util.File
Imports M2Common.Util.Email
Imports M2Common.SQL
Imports MinuteTraq.GarnoDor.Controls.Util.FontAwesomeIcons
Imports M2Common.Util.FileDocument
Imports System.Data.OleDb
Imports MinuteTraq.Editor.PresentationLayer.Html.JSONRequestObjects
Imports M2Common.Util.AgendaPackets
Imports M2Common.Util.Json
Imports M2Common.Util.Forms.Email
Imports MinuteTraq.Editor.PresentationLayer.Html
Imports M2Common.ConstructDocs
Imports M2Common.Util.Constants.LegiFileType.StatusFlag
Imports M2Common.Util.Constants.Code


#End Region

Partial Public Class frmResolution
    Inherits MinuteTraq.GarnoDor.Controls.Form
    Implements IDiagnosticScriptHandler

#Region "Private Data Members"

    'Declarations


    ''' <summary>
    ''' {0} and {1} both receive Environment.NewLine, which puts a blank line between the two
    ''' sentences of the warning.
    ''' </summary>
    ' (ChangeFileType_Warning is declared in frmResolution.vb with the same text; this repeat is left as a comment.)
    ' Private Const ChangeFileType_Warning As String = "Changing the File Type will discard all current changes." + "{0}{1}" + _
    '                                                     "Are you sure you want to continue?"


#End Region

#Region "Public Properties/Functions"

#Region "Change Preparer"


    ''' <summary>
    ''' Blocked while HasChanges is true, because the new preparer is written straight to the data
    ''' layer and the record is then reopened with OpenRecord rather than going through the form's
    ''' own save.
    ''' </summary>
    Private Sub ChangePreparer()
        Try
            If HasChanges Then
                MsgBox("You must save any changes to this " & msFileType & " before changing the preparer.", MsgBoxStyle.Exclamation)
                Return
            End If

            Dim dlg As New frmResChangePreparer(moRecord)
            If dlg.ShowDialog = DialogResult.Cancel Then Return

            ' The update passes the new preparer's UserID with moRecord's current initiator and
            ' department; moRecord's fields are not assigned here.
            Data.ResolutionChangePreparer(moRecord.ResolutionID, dlg.NewPreparer.UserID, moRecord.InitiatorUserID, moRecord.DepartmentID)

            If dlg.chkSendEmail.Checked Then
                Dim emailTo As String = ""
                emailTo = Main.Data.Cache.Util.GetUserEmail(moRecord.PreparerUserID, "***") + ";"
                emailTo += Main.Data.Cache.Util.GetUserEmail(moRecord.InitiatorUserID, "***") + ";"
                emailTo = emailTo.Replace("***;", "")

                Dim Subject As String = "Preparer of " & dsMain.Util.GetResolutionTypeAndNum(moRecord, False) & " changed to " & Main.Data.Cache.Util.GetUserFullName(dlg.NewPreparer, "Unknown")
                ' The old and new preparer names come from the dialog, the department and
                ' initiator names from the record, each falling back to "Unknown".
                Dim Body As String = "The Preparer of " & dsMain.Util.GetResolutionTypeAndNum(moRecord, False) & " has been changed from " & Main.Data.Cache.Util.GetUserFullName(dlg.OldPreparer, "Unknown") & " to " & _
                        Main.Data.Cache.Util.GetUserFullName(dlg.NewPreparer, "Unknown") & " in " & _
                        Main.Data.Cache.Util.GetDepartmentName(moRecord.DepartmentID, "Unknown") & " and " & _
                        Main.Data.Cache.Util.GetUserFullName(moRecord.InitiatorUserID, "Unknown") & " as the initiator."

                ' The email is created only when the dialog's send box is ticked, after the
                ' database change has succeeded.
                App.CreateEmail(moRecord, emailTo, "", Subject, Body, EmailSendOption.NoOff)
            End If

            PlaySound(ApplicationSound.ActionCompleted)

            'Tricks window into reloading ServerCopy so it won't show an incorrect lock message
            OpenRecord(moRecord.ResolutionID, 0, 0, Nothing, Nothing, True)

        Catch ex As Exception
            ' Any failure in the update, the email or the reload lands here, so the success sound
            ' is skipped.
            ExBox(ex, "Error Changing Preparer")

        Finally
            ' Finally runs on every exit, including the two early Returns, so both combos are set
            ' back to LimitToList whatever happened.
            cboDepartmentID.LimitToList = True
            cboInitiatorUserID.LimitToList = True
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Runs only after the Yes/No confirmation and a dialog that was not cancelled. It then reloads
    ''' the record, logs the change, remaps user fields, assigns the new type and category,
    ''' refreshes the dependent UI, optionally syncs routing, saves, and reloads again.
    ''' </summary>
    Private Sub ChangeFileType()
        Try
            ' The same NewLine is passed for {0} and {1}, which puts a blank line between the two
            ' sentences of the warning.
            If MsgBox(String.Format(ChangeFileType_Warning, Environment.NewLine, Environment.NewLine), _
                      MsgBoxStyle.YesNo + MsgBoxStyle.Question, ChangeFileType_Title) = MsgBoxResult.Yes Then

                Dim dlg As New frmResChangeFileType(moRecord)
                If dlg.ShowDialog = DialogResult.Cancel Then Return

                'Refresh the Record that is in the frmResolution in edit
                OpenRecord(moRecord.ResolutionID, 0, 0, Nothing, Nothing, True)

                'Update the Log with File Type Change information
                Dim rowLog As DB_1_0.ResLogRow = dsMain.ResLog.NewResLogRow
                ' The log row is added to dsMain after the first reload and before SaveRecord, so
                ' it is part of the save that follows.
                rowLog.ResolutionID = moRecord.ResolutionID
                rowLog.Created = Now
                ' moRecord.LegiFileTypeID still holds the old type at this point, which gives the
                ' "from" name. "Legislative File" is used when either type name cannot be found.
                rowLog.Comment = "File Type Changed from " & Data.Cache.Util.GetLegiFileTypeName(moRecord.LegiFileTypeID, "Legislative File") & " to " & Data.Cache.Util.GetLegiFileTypeName(CInt(dlg.cboFileTypeID.SelectedValueLong), "Legislative File")
                rowLog.UserID = M2Common.Main.Master.CurrentUser.UserID
                dsMain.ResLog.AddResLogRow(rowLog)

                'Save Old LegiTypeID in order to configure what to copy in terms of User Lookups
                Dim nOldLegiTypeID As Integer = moRecord.LegiFileTypeID

                ' Must run while moRecord still carries the old type, because the old and new
                ' types' labels are compared. The new type is only assigned after this call.
                CopyUserDefinedFields(moRecord, nOldLegiTypeID, dlg.cboFileTypeID.SelectedValueLong)

                'Set the Current LegiFileTypeID from selection on dialog
                moRecord.LegiFileTypeID = dlg.cboFileTypeID.SelectedValueLong
                ' The category is written to both the row and the form's combo so that they agree
                ' before the refreshes below.
                moRecord.ResolutionCategoryID = dlg.cboCategoryID.SelectedValueLong
                Me.cboResolutionCategoryID.Value = dlg.cboCategoryID.SelectedValueLong

                'this causes the text of the FileType and Locked message to refresh, need to call it here instead of earlier in routine in case for some reason the user encounters something that stops this function
                RefreshFileType()

                ' These refreshes run after the new type is assigned, so the categories and
                ' warnings reflect the new file type.
                RefreshResolutionCategories(MTDataAction.None, Nothing)
                RefreshWarnings()

                'Refresh User Lookup headers
                RefreshUserLookups()

                'Refesh meeting group
                MeetingGroupID = MeetingGroupID

                ' Routing is synchronised only when the dialog asks for it, and before SaveRecord,
                ' so its result is saved in the same pass.
                If dlg.chkSynchRouting.Checked Then SynchRouting(False)

                'Save the Changes
                SaveRecord(True, False, True)

                'Refresh the Record that is in the frmResolution in edit
                OpenRecord(moRecord.ResolutionID, 0, 0, Nothing, Nothing, True)

            End If

        Catch ex As Exception
            ' Errors from any step are shown as a plain message box. Steps that already ran before
            ' the error are not rolled back here.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Changing File Type")
        End Try
    End Sub

    ''' <summary>
    ''' Each user-defined slot of res keeps its value only when both file types define that slot's
    ''' label and the labels are equal; otherwise the slot is set to null. Lookup values are per
    ''' file type, so they are remapped by name. For example, if old and new types both label lookup
    ''' 1 "Ward" and the current value is named "North", the new value is the first active lookup of
    ''' the new type in slot 1 whose name matches "North", or null if there is none.
    ''' </summary>
    Private Sub CopyUserDefinedFields(ByVal res As DB_1_0.ResolutionRow, ByVal oldLegiTypeID As Integer, ByVal newLegiTypeID As Integer)
        'If the User Lookup label is same for old compared to New LeigFileType we then need to see if the value is moved over as well
        If res IsNot Nothing Then
            ' Both rows come from dsMain. If either type is missing, the whole mapping is skipped
            ' and res keeps all its values.
            Dim oLegiOld As DB_1_0.LegiFileTypeRow = dsMain.LegiFileType.FindByLegiFileTypeID(oldLegiTypeID)
            Dim oLegiNew As DB_1_0.LegiFileTypeRow = dsMain.LegiFileType.FindByLegiFileTypeID(newLegiTypeID)
            If oLegiOld IsNot Nothing AndAlso oLegiNew IsNot Nothing Then

                'Not mapping any UserText fields
                If oLegiOld.IsUserText1LabelNull OrElse oLegiNew.IsUserText1LabelNull OrElse oLegiOld.UserText1Label <> oLegiNew.UserText1Label Then
                    ' A null label on either side counts as a mismatch, so the text value is
                    ' cleared.
                    res.SetUserText1Null()
                End If
                If oLegiOld.IsUserText2LabelNull OrElse oLegiNew.IsUserText2LabelNull OrElse oLegiOld.UserText2Label <> oLegiNew.UserText2Label Then
                    res.SetUserText2Null()
                End If

                'User Lookup
                If Not oLegiOld.IsUserLookup1LabelNull AndAlso Not oLegiNew.IsUserLookup1LabelNull AndAlso oLegiOld.UserLookup1Label = oLegiNew.UserLookup1Label Then
                    Dim oOldUsrLookUp As DB_1_0.LegiLookupRow = res.LegiLookupRowByLegiLookupResolution1
                    ' The filter keeps only lookups of the new type, in the same RefNum slot, that
                    ' are not inactive, and compares names through SQLDTLikeStr.
                    Dim rows() As DB_1_0.LegiLookupRow = dsMain.LegiLookup.Select(String.Format("LegiFileTypeID = {0} AND LegiLookupName like {1} AND RefNum=1 AND Inactive=0", newLegiTypeID, SQLDTLikeStr(If(oOldUsrLookUp Is Nothing, "", oOldUsrLookUp.LegiLookupName))))
                    If Not IsEmpty(rows) Then
                        ' When several rows match, the first one returned by Select is used.
                        res.UserLookup1 = rows(0).LegiLookupID
                    Else
                        res.SetUserLookup1Null()
                    End If
                Else
                    res.SetUserLookup1Null()
                End If
                If Not oLegiOld.IsUserLookup2LabelNull AndAlso Not oLegiNew.IsUserLookup2LabelNull AndAlso oLegiOld.UserLookup2Label = oLegiNew.UserLookup2Label Then
                    Dim oOldUsrLookUp As DB_1_0.LegiLookupRow = res.LegiLookupRowByLegiLookupResolution2
                    Dim rows() As DB_1_0.LegiLookupRow = dsMain.LegiLookup.Select(String.Format("LegiFileTypeID = {0} AND LegiLookupName like {1} AND RefNum=2 AND Inactive=0", newLegiTypeID, SQLDTLikeStr(If(oOldUsrLookUp Is Nothing, "", oOldUsrLookUp.LegiLookupName))))
                    If Not IsEmpty(rows) Then
                        res.UserLookup2 = rows(0).LegiLookupID
                    Else
                        res.SetUserLookup2Null()
                    End If
                Else
                    res.SetUserLookup2Null()
                End If
                If Not oLegiOld.IsUserLookup3LabelNull AndAlso Not oLegiNew.IsUserLookup3LabelNull AndAlso oLegiOld.UserLookup3Label = oLegiNew.UserLookup3Label Then
                    Dim oOldUsrLookUp As DB_1_0.LegiLookupRow = res.LegiLookupRowByLegiLookupResolution3
                    Dim rows() As DB_1_0.LegiLookupRow = dsMain.LegiLookup.Select(String.Format("LegiFileTypeID = {0} AND LegiLookupName like {1} AND RefNum=3 AND Inactive=0", newLegiTypeID, SQLDTLikeStr(If(oOldUsrLookUp Is Nothing, "", oOldUsrLookUp.LegiLookupName))))
                    If Not IsEmpty(rows) Then
                        res.UserLookup3 = rows(0).LegiLookupID
                    Else
                        res.SetUserLookup3Null()
                    End If
                Else
                    res.SetUserLookup3Null()
                End If
                If Not oLegiOld.IsUserLookup4LabelNull AndAlso Not oLegiNew.IsUserLookup4LabelNull AndAlso oLegiOld.UserLookup4Label = oLegiNew.UserLookup4Label Then
                    Dim oOldUsrLookUp As DB_1_0.LegiLookupRow = res.LegiLookupRowByLegiLookupResolution4
                    Dim rows() As DB_1_0.LegiLookupRow = dsMain.LegiLookup.Select(String.Format("LegiFileTypeID = {0} AND LegiLookupName like {1} AND RefNum=4 AND Inactive=0", newLegiTypeID, SQLDTLikeStr(If(oOldUsrLookUp Is Nothing, "", oOldUsrLookUp.LegiLookupName))))
                    If Not IsEmpty(rows) Then
                        res.UserLookup4 = rows(0).LegiLookupID
                    Else
                        res.SetUserLookup4Null()
                    End If
                Else
                    res.SetUserLookup4Null()
                End If
                'Refresh control to match User Lookup values in moRecord
                If moRecord.IsUserLookup1Null Then cboUserLookup1.SelectedIndex = -1 Else cboUserLookup1.SelectedValue = moRecord.UserLookup1
                ' These lines read moRecord rather than res, so the combos match the remapped
                ' values when res is moRecord, as it is when ChangeFileType calls this method.
                If moRecord.IsUserLookup2Null Then cboUserLookup2.SelectedIndex = -1 Else cboUserLookup2.SelectedValue = moRecord.UserLookup2
                If moRecord.IsUserLookup3Null Then cboUserLookup3.SelectedIndex = -1 Else cboUserLookup3.SelectedValue = moRecord.UserLookup3
                If moRecord.IsUserLookup4Null Then cboUserLookup4.SelectedIndex = -1 Else cboUserLookup4.SelectedValue = moRecord.UserLookup4


                'User Dates - clear if do not copy to Res
                If oLegiOld.IsUserDate1LabelNull OrElse oLegiNew.IsUserDate1LabelNull OrElse oLegiOld.UserDate1Label <> oLegiNew.UserDate1Label Then
                    ' Date, user and department slots follow the same label rule. Matching values
                    ' are kept as they are, not remapped.
                    res.SetUserDate1Null()
                End If
                If oLegiOld.IsUserDate2LabelNull OrElse oLegiNew.IsUserDate2LabelNull OrElse oLegiOld.UserDate2Label <> oLegiNew.UserDate2Label Then
                    res.SetUserDate2Null()
                End If
                If oLegiOld.IsUserUser1LabelNull OrElse oLegiNew.IsUserUser1LabelNull OrElse oLegiOld.UserUser1Label <> oLegiNew.UserUser1Label Then
                    res.SetUserUser1Null()
                End If
                If oLegiOld.IsUserUser2LabelNull OrElse oLegiNew.IsUserUser2LabelNull OrElse oLegiOld.UserUser2Label <> oLegiNew.UserUser2Label Then
                    res.SetUserUser2Null()
                End If
                If oLegiOld.IsUserDept1LabelNull OrElse oLegiNew.IsUserDept1LabelNull OrElse oLegiOld.UserDept1Label <> oLegiNew.UserDept1Label Then
                    res.SetUserDept1Null()
                End If
                If oLegiOld.IsUserDept2LabelNull OrElse oLegiNew.IsUserDept2LabelNull OrElse oLegiOld.UserDept2Label <> oLegiNew.UserDept2Label Then
                    res.SetUserDept2Null()
                End If

            End If
        End If
    End Sub
#Region "DeleteResolution()"

    ''' <summary>
    ''' Acts only if PromptDelete returns Ok. A row that was never saved (Added) just closes the
    ''' form. A saved row is deleted in the database, removed from the MRU list under "R", and then
    ''' the form closes.
    ''' </summary>
    Private Sub DeleteResolution()
        If (PromptDelete(msFileType, "") = MsgBoxResult.Ok) Then
            Try
                If moRecord.RowState = DataRowState.Added Then
                    Close(True)

                    'Remove the resolution from the database and remove it from the list.
                Else
                    ' The ID is copied before the delete so that it is still available for the MRU
                    ' removal.
                    Dim nResolutionID As Long = moRecord.ResolutionID

                    Data.ResolutionDelete(nResolutionID)

                    PlaySound(ApplicationSound.ObjectDeleted)

                    Call App.RemoveMRU("R", nResolutionID)

                    Call Close(True)

                End If

            Catch ex As Exception
                ' On failure the form stays open and the MRU entry is left in place.
                Call ExBox(ex, MsgBoxStyle.Exclamation, "Error Deleting " & msFileType)
            End Try

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Shows the log dialog modally over this form, passing ForceRevision through, and returns its
    ''' DialogResult to the caller.
    ''' </summary>
    Private Function OpenLogEntry(ByVal ForceRevision As Boolean) As DialogResult
        Dim oDlg As New frmResLog(moRecord, ForceRevision, False)
        Return oDlg.ShowDialog(Me)
    End Function

    Public Sub GetDetailInfo(ByRef Title As String, ByRef Info As String)

        If moRecord Is Nothing OrElse moRecord.RowState = DataRowState.Added Then
            Title = "New " & msFileType
            Info = String.Empty
        Else
            App.SummarizeResolution(moRecord, Title, Info)
        End If
    End Sub

#Region " Current Stage "


    ' This property will allow you to know whether the routing sheets require a project when 
    '   the Resolution record is created.
    Public ReadOnly Property RequireProject As Boolean

        Get
            ' The flag is read from the cached LegiFileType row for the record's type. No record
            ' or an unknown type gives False.
            If moRecord Is Nothing Then
                Return False
            Else
                'Check against Cache
                Dim rowLegiType As DB_1_0.LegiFileTypeRow = Main.Data.Cache.LegiFileType.FindByLegiFileTypeID(moRecord.LegiFileTypeID)

                If rowLegiType Is Nothing Then
                    Return False
                ElseIf rowLegiType.RequireProject Then
                    Return True
                Else
                    Return False
                End If

            End If
        End Get

    End Property

    ' This property will allow you to know whether the routing sheets require a function 
    '   when the Resolution record is created.
    Public ReadOnly Property RequireFunction As Boolean

        Get
            ' Same pattern as RequireProject, reading RequireFunctionalCategory from the cached
            ' type row.
            If moRecord Is Nothing Then
                Return False
            Else
                'Check against Cache
                Dim rowLegiType As DB_1_0.LegiFileTypeRow = Main.Data.Cache.LegiFileType.FindByLegiFileTypeID(moRecord.LegiFileTypeID)

                If rowLegiType Is Nothing Then
                    Return False
                ElseIf rowLegiType.RequireFunctionalCategory Then
                    Return True
                Else
                    Return False
                End If

            End If
        End Get

    End Property

    ' This property will allow you to know whether the routing sheets require a sponsor 
    '   when the Resolution record is created.
    Public ReadOnly Property RequireSponsor As Boolean
        Get
            ' Same pattern, reading RequireSponsor.
            If moRecord Is Nothing Then
                Return False
            Else
                'Check against Cache
                Dim rowLegiType As DB_1_0.LegiFileTypeRow = Main.Data.Cache.LegiFileType.FindByLegiFileTypeID(moRecord.LegiFileTypeID)

                If rowLegiType Is Nothing Then
                    Return False
                ElseIf rowLegiType.RequireSponsor Then
                    Return True
                Else
                    Return False
                End If

            End If
        End Get
    End Property

    ' This property will allow you to know whether the routing sheets require a body 
    '   when the Resolution record is created.
    Public ReadOnly Property RequireBody As Boolean
        Get
            ' Same pattern, reading RequireBody.
            If moRecord Is Nothing Then
                Return False
            Else
                'Check against Cache
                Dim rowLegiType As DB_1_0.LegiFileTypeRow = Main.Data.Cache.LegiFileType.FindByLegiFileTypeID(moRecord.LegiFileTypeID)

                If rowLegiType Is Nothing Then
                    Return False
                ElseIf rowLegiType.RequireBody Then
                    Return True
                Else
                    Return False
                End If

            End If
        End Get
    End Property

    ' This property will allow you to know what stage the resolution is currently in.
    Public ReadOnly Property CurrentStage As Integer
        Get
            ' The stage is computed by dsMain.Util from moRecord each time the property is read.
            Return dsMain.Util.GetResolutionCurrentStage(moRecord)
        End Get
    End Property

#End Region


#End Region
#Region "Auto Locking"
    ''' <summary>
    ''' "Locked" means only that the server copy has a non-null Locked value; who holds the lock is
    ''' checked separately through LockedUserID.
    ''' </summary>
    Private ReadOnly Property IsLocked() As Boolean
        Get
            Dim rowServer As DB_1_0.ResolutionRow = Me.ServerRecord

            Return (rowServer IsNot Nothing AndAlso Not rowServer.IsLockedNull)
        End Get


    End Property
    ''' <summary>
    ''' Both ownership properties are False when the record is unlocked. IsLockedByOther compares
    ''' against LockedUserID, which is 0 when that ID is null.
    ''' </summary>
    Private ReadOnly Property IsLockedByMe() As Boolean
        Get
            Return IsLocked AndAlso Me.LockedUserID = M2Common.Main.Master.CurrentUser.UserID
        End Get
    End Property
    Private ReadOnly Property IsLockedByOther() As Boolean
        Get
            Return IsLocked AndAlso Me.LockedUserID <> M2Common.Main.Master.CurrentUser.UserID
        End Get
    End Property
    ''' <summary>
    ''' Date.MinValue stands for "not locked or no server copy".
    ''' </summary>
    Private ReadOnly Property LockedDate() As Date
        Get
            Dim rowServer As DB_1_0.ResolutionRow = Me.ServerRecord

            If rowServer Is Nothing OrElse (rowServer.IsLockedNull) Then
                Return Date.MinValue
            Else
                Return rowServer.Locked
            End If

        End Get
    End Property
    Private ReadOnly Property LockedUserID() As Integer
        Get
            Dim rowServer As DB_1_0.ResolutionRow = Me.ServerRecord

            If rowServer Is Nothing OrElse (rowServer.IsLockedUserIDNull) Then
                Return 0
            Else
                Return rowServer.LockedUserID
            End If

        End Get
    End Property
    ''' <summary>
    ''' A local row with no Updated value always counts as modified. Otherwise it is modified when
    ''' the server's Updated differs. Because ServerUpdated gives Date.MinValue when there is no
    ''' server copy, a missing server copy also reads as modified.
    ''' </summary>
    Private ReadOnly Property IsServerModified() As Boolean
        Get
            If moRecord.IsUpdatedNull Then Return True

            Return Me.ServerUpdated <> moRecord.Updated
        End Get
    End Property

  
    ''' <summary>
    ''' Clerk locking is tracked by its own ClerkLocked field, independently of the ordinary lock.
    ''' </summary>
    Private ReadOnly Property IsClerkLocked() As Boolean
        Get
            Dim rowServer As DB_1_0.ResolutionRow = Me.ServerRecord

            Return (rowServer IsNot Nothing AndAlso Not rowServer.IsClerkLockedNull)
        End Get
    End Property


    ''' <summary>
    ''' The decision is left to CurrentUser.CanEdit, given the server copy and the agency setting
    ''' that controls whether clerks in routing may edit.
    ''' </summary>
    Private ReadOnly Property CanEditClerk() As Boolean

        Get
            Dim serverrec = ServerRecord
            Return (M2Common.Main.Master.CurrentUser.CanEdit(ServerRecord, M2Common.Main.Master.AgencySettings.ResolutionsAllowClerksInRoutingToEdit))

        End Get
    End Property
    ''' <summary>
    ''' IsClerkLocked is True only when the server copy exists, so ServerRecord is non-null by the
    ''' time SuperLocked and lock ownership are read.
    ''' </summary>
    Private ReadOnly Property CanUnlockClerk() As Boolean

        Get
            Dim serverrec = ServerRecord
            If Not Me.IsClerkLocked Then Return False
            Return Not ServerRecord.SuperLocked AndAlso _
                    M2Common.Main.Master.CurrentUserIsLockOwner(ServerRecord, M2Common.Main.Master.AgencySettings.ResolutionsAllowClerksInRoutingToEdit)
        End Get
    End Property

    ''' <summary>
    ''' Clerk locking needs all of these: a server copy, no clerk lock already, a
    ''' ClerkLockedMeetingID, no super lock, a meeting found in the cache, and the current user
    ''' being a clerk of that meeting's department.
    ''' </summary>
    Private ReadOnly Property CanLockClerk() As Boolean
        Get
            Dim serverrec = ServerRecord
            If ServerRecord Is Nothing Then Return False

            'Clerk locked, can't be locked
            If Me.IsClerkLocked Then Return False

            If (ServerRecord.IsClerkLockedMeetingIDNull) Then Return False
            'If superlocked, can't be clerk locked
            If ServerRecord.SuperLocked Then Return False

            Dim rowMeeting As DB_1_0.MeetingRow = Data.Cache.Meeting.FindByMeetingID(ServerRecord.ClerkLockedMeetingID)

            If (rowMeeting Is Nothing) Then Return False

            Return (M2Common.Main.Master.CurrentUserIsClerk(rowMeeting.DepartmentID))

        End Get
    End Property


    ''' <summary>
    ''' Date.MinValue when there is no server copy or no clerk lock.
    ''' </summary>
    Private ReadOnly Property ClerkLockedDate() As Date
        Get
            Dim rowServer As DB_1_0.ResolutionRow = Me.ServerRecord

            If rowServer Is Nothing OrElse (rowServer.IsClerkLockedNull) Then
                Return Date.MinValue
            Else
                Return rowServer.ClerkLocked
            End If

        End Get
    End Property

    ''' <summary>
    ''' Date.MinValue when the server copy or its Updated value is missing. IsServerModified
    ''' compares against this value.
    ''' </summary>
    Private ReadOnly Property ServerUpdated() As Date


        Get
            Dim rowServer As DB_1_0.ResolutionRow = Me.ServerRecord

            If rowServer Is Nothing OrElse rowServer.IsUpdatedNull Then
                Return Date.MinValue
            Else
                Return rowServer.Updated
            End If

        End Get
    End Property

    ''' <summary>
    ''' The null test is on Updated, not on UpdatedUserID, so 0 is returned whenever no update time
    ''' is recorded.
    ''' </summary>
    Private ReadOnly Property ServerUpdatedUserID() As Integer


        Get
            Dim rowServer As DB_1_0.ResolutionRow = Me.ServerRecord

            If rowServer Is Nothing OrElse rowServer.IsUpdatedNull Then
                Return 0
            Else
                Return rowServer.UpdatedUserID
            End If

        End Get
    End Property

    ''' <summary>
    ''' Combines IsLocked and IsServerModified into four states: locked and modified, locked,
    ''' modified, or none.
    ''' </summary>
    Private ReadOnly Property ServerStatus() As ServerRecordStatus

        Get
            If IsLocked Then
                If IsServerModified Then
                    Return ServerRecordStatus.LockedAndModified
                Else
                    Return ServerRecordStatus.Locked
                End If
            Else
                If IsServerModified Then
                    Return ServerRecordStatus.Modified
                Else
                    Return ServerRecordStatus.None
                End If
            End If

        End Get
    End Property


    ''' <summary>
    ''' A detached row has no server counterpart and gives Nothing. Otherwise the result is whatever
    ''' the cache holds for this ResolutionID, which may also be Nothing.
    ''' </summary>
    Private ReadOnly Property ServerRecord() As DB_1_0.ResolutionRow
        Get

            If moRecord.RowState = DataRowState.Detached Then Return Nothing
            Return Data.Cache.Resolution.FindByResolutionID(moRecord.ResolutionID)

        End Get
    End Property

    ''' <summary>
    ''' The setter switches the timer between the two interval constants: the lock-refresh interval
    ''' while auto-locking is disabled, and the auto-lock interval otherwise.
    ''' </summary>
    Private Property AutoLockDisabled() As Boolean
        Get
            Return mfAutoLockDisabled
        End Get
        Set(ByVal value As Boolean)
            mfAutoLockDisabled = value
            If mfAutoLockDisabled Then
                timLockInfo.Interval = CLockRefreshInterval
            Else
                timLockInfo.Interval = CAutoLockInterval
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each tick skips work while saving, loading, with no record, or for an unsaved new row.
    ''' Otherwise it runs AutoLockCheck, then, only for rows that are not Modified, periodically
    ''' requeries lock info and may auto-unlock.
    ''' </summary>
    Private Sub timLockInfo_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timLockInfo.Tick

        'If we are saving or loading, don't do any lock checking, let save/load determine what to do 
        If mfSaving OrElse mfLoading Then Return

        'no record, nothing to check
        If moRecord Is Nothing Then Return

        'New record can do no checking
        If moRecord.RowState = DataRowState.Added Then Return

        ' Checks locks to ensure the user gets and gets locks if needed
        AutoLockCheck()

        'If there are NOT changes, rebootstrap with modified record
        If mfSaving OrElse moRecord Is Nothing OrElse moRecord.RowState = DataRowState.Modified Then
            ' A Modified row stops the tick here, so no requery or auto-unlock happens while local
            ' edits are pending.
            Return
        End If

        'If there is a change, this has already been handled.
        Static nCount As Integer = 0
        ' nCount is a Static local, so it keeps its value across ticks of this form.
        nCount += 1
        ' Integer division sets how many ticks pass between requeries. If the refresh interval is
        ' four times the timer interval, RequeryLockInfo runs every fourth tick. While
        ' AutoLockDisabled the two intervals are equal, so it runs on every tick.
        If nCount >= CLockRefreshInterval \ timLockInfo.Interval Then
            nCount = 0
            RequeryLockInfo()
        End If

        'Only unlock if we aren't saving, since Save does its own unlocking. This considerably speeds up the Multiple Save as Draft function
        If IsLocked AndAlso Date.Now > mdAutoUnlockCheckTime Then
            ' With unsaved changes, the check time is pushed to Date.MaxValue, so auto-unlock
            ' stops firing until that time is set again.
            If HasChanges Then
                mdAutoUnlockCheckTime = Date.MaxValue
            Else
                AutoUnlock()
            End If
        End If


    End Sub

    'This is apparently the double-click functionality...
    Private Sub picLockInfo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles picLockInfo.DoubleClick
        ' Double-clicking the lock picture forces the same lock requery that the timer runs.
        RequeryLockInfo()

    End Sub

    ''' <summary>
    ''' Starts an asynchronous check for this ResolutionID with RefreshLockInfoCallback as the
    ''' completion. On Error GoTo E means any error while starting it is ignored.
    ''' </summary>
    Private Sub RequeryLockInfo()
        On Error GoTo E


        Data.BeginResolutionCheck(moRecord.ResolutionID, AddressOf RefreshLockInfoCallback, Me)
        Return


E:

    End Sub

    ''' <summary>
    ''' The completion may run off the form's thread, so RefreshLockAndReadOnly is run through
    ''' InvokeIfNeeded.
    ''' </summary>
    Private Sub RefreshLockInfoCallback(ByVal ar As IAsyncResult)

        'Marshal to a valid thread per DBL2030
        InvokeIfNeeded(Me, AddressOf RefreshLockAndReadOnly)

    End Sub

    ''' <summary>
    ''' Calls LockChanged only when IsLocked differs from the last value seen, then always refreshes
    ''' read-only state before lock info.
    ''' </summary>
    Private Sub RefreshLockAndReadOnly()
        'Refesh (which needs locking info) and refresh lock (which needs readonly info)
        'Since readonly changes often it tends to lag behind in RefreshLockAndReadOnly

        Static fLastLockStatus As Boolean = False

        ' fLastLockStatus is a Static local that starts False, so the first call on a locked
        ' record counts as a change. Flipping it after LockChanged makes it equal to the current
        ' IsLocked.
        If Me.IsLocked <> fLastLockStatus Then
            LockChanged()
            fLastLockStatus = (Not fLastLockStatus)
        End If

        ' Read-only state is refreshed first, because the lock display depends on it.
        RefreshReadOnly()
        RefreshLockInfo()

    End Sub
#End Region
End Class
