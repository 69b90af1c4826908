' Provides shared WinForms helpers: it marshals delegates onto a form's UI thread, runs work on
' the thread pool with a UI callback, shows stock prompts and file or folder pickers, and splits
' names. It also lays out, scales and places controls, plays sounds, loads embedded resources,
' builds mail links and .msg files, probes the registry for installed programs, and deletes FTP
' media files. The members are independent routines; the one chain is PerformBackgroundOperation,
' which runs the work on a pool thread, waits for the form's handle and then passes the result to
' InvokeIfNeeded. Static locals hold process-wide state: each browse dialog remembers its last
' folder, and GetDpiX and CanEmbedWindowsMedia cache their first answer. AutoScaleSaveDefaults
' must record original bounds before any AutoScaleControls call divides current sizes by them.
' Option Compare Text makes the = and Select Case string tests here case-insensitive, as in
' FindControlByName and SetupNew.
Option Compare Text

Imports M2Common

Namespace MTCUtil

    ''' <summary>
    ''' Members of a Module are shared and callable without qualification inside the namespace, so
    ''' every Static local below holds one value for the whole process, not one per caller.
    ''' </summary>
    Module StandardUtil

#Region "Form Shortcuts"

        ''' <summary>
        ''' Invokes a delegate, on the form's UI thread when the form requires it.
        ''' </summary>
        Public Sub InvokeIfNeeded(form As Form, action As Action)
            ' Passing Nothing for either argument makes this overload a silent no-op instead of an
            ' exception.
            If form Is Nothing OrElse action Is Nothing Then
                Return
            End If
            ' When no marshaling is needed the action runs synchronously on the calling thread.
            If Not form.InvokeRequired Then
                action.Invoke()
            Else
                ' Control.Invoke is synchronous: the worker thread blocks until the UI thread has
                ' run the action, and an exception thrown by the action surfaces back on the
                ' caller.
                form.Invoke(action)
            End If
        End Sub

        ''' <summary>
        ''' Invokes a delegate, on the form's UI thread when the form requires it.
        ''' </summary>
        Public Sub InvokeIfNeeded(Of T)(form As Form, action As Action(Of T), arg As T)
            ' This overload has no Nothing guard, so both form and action must be set by the
            ' caller.
            If Not form.InvokeRequired Then
                action.Invoke(arg)
            Else
                ' The Invoke(Delegate, ParamArray) form passes arg through as the single argument
                ' of action.
                form.Invoke(action, arg)
            End If
        End Sub

        ''' <summary>
        ''' Invokes specified method on the ThreadPool and then invokes the callback on the UI thread when it completes.
        ''' </summary>
        Public Sub PerformBackgroundOperation(Of TInput, TResult)(form As Form, input As TInput,
            backgroundOperation As Func(Of TInput, TResult), uiOperation As Action(Of TResult), errorCallback As Action(Of Exception))

            ' The lambda, input and errorCallback are handed to the M2Common helper, with input
            ' given back to the lambda as its state.
            M2Common.Util.ThreadpoolQueueUserWorkItem(
                Sub(state)
                    ' This runs on a pool thread, so backgroundOperation must not touch controls;
                    ' only uiOperation, marshaled below, may do so.
                    Dim result = backgroundOperation.Invoke(state)

                    ' The start time feeds the 15-second limit of the handle wait that follows.
                    Dim start = DateTime.Now
                    ' InvokeRequired is False while the form has no handle, so calling
                    ' InvokeIfNeeded then would run uiOperation on this worker thread. The loop
                    ' waits up to 15 seconds, in 100 ms steps, for the handle to be created. A form
                    ' that has none by then (not shown, or closed meanwhile) is left as it is.
                    While Not form.IsHandleCreated AndAlso M2Common.Util.SecondsAgo(start) < 15
                        Threading.Thread.Sleep(100)
                    End While
                    ' When the wait times out the result is dropped and uiOperation is never
                    ' called, so callers cannot rely on the callback always arriving.
                    If Not form.IsHandleCreated Then Exit Sub

                    ' By this point the handle exists, so InvokeRequired is meaningful and the
                    ' callback is marshaled to the UI thread.
                    InvokeIfNeeded(form, uiOperation, result)
                End Sub,
                input, errorCallback)
        End Sub

        ''' <summary>
        ''' Invokes specified method on the ThreadPool and then invokes the callback on the UI thread when it completes.
        ''' </summary>
        Public Sub PerformBackgroundOperation(Of TInput, TResult)(form As Form, input As TInput,
           backgroundOperation As Func(Of TInput, TResult), uiOperation As Action(Of TResult), Optional showErrorMessageBox As Boolean = False)

            ' The flag only picks the error callback: ExBox is passed when True, and a lambda
            ' forwarding to ExLog otherwise; the work itself is the same.
            If showErrorMessageBox Then
                PerformBackgroundOperation(form, input, backgroundOperation, uiOperation, AddressOf M2Common.ExUtil.ExBox)
                Return
            End If

            ' The lambda adapts ExLog to the Action(Of Exception) parameter expected by the other
            ' overload.
            PerformBackgroundOperation(form, input, backgroundOperation, uiOperation, Sub(ex) M2Common.ExUtil.ExLog(ex))
        End Sub

#End Region

#Region "Messages, Messages, Messages"

        ''' <summary>
        ''' Prompts the user that the record that they are going to save has been
        ''' modified since the last time the record was read. This is usually caused by
        ''' another user saving a record.
        ''' </summary>
        ''' <param name="Description">Description of the object, e.g. "Measure".</param>
        ''' <returns>User's response of RETRY to overwrite or CANCEL to cancel.</returns>
        Public Function PromptConcurrencyViolation(ByVal Description As String) As MsgBoxResult
            ' DefaultButton2 makes Cancel the default button of the Retry/Cancel pair, so pressing
            ' Enter abandons the save instead of overwriting the other user's changes.
            Return MsgBox("This " & Description & " has been modified since you opened it." & ControlChars.CrLf & _
               "This usually occurs when another user edits or deletes the same record while you had it open." & ControlChars.CrLf & _
               ControlChars.CrLf & _
               "To Overwrite the saved record, click Retry." & ControlChars.CrLf & _
               "To Cancel the save operation, click Cancel.", MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2, _
               "Concurrency Violation")
        End Function

        ''' <summary>
        ''' Prompts the user if they want to save the current changes.
        ''' </summary>
        ''' <param name="Description">Description of the object, e.g. "Measure".</param>
        ''' <param name="Prompt">If False, then no prompt will be given and YES will be assumed.</param>
        ''' <returns>User's response of YES, NO, or CANCEL. Or YES if Prompt = False.</returns>
        Public Function PromptSave(ByVal Description As String, Optional ByVal Prompt As Boolean = True) As MsgBoxResult
            If Prompt Then
                ' The Cancel answer lets the caller abort whatever close or navigation triggered
                ' the prompt, separate from No, which discards the changes.
                Return MsgBox("This " & Description & " has changed." & " Do you want to Save the changes?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "Save Changes?")
            Else
                ' No dialog is shown, so silent callers get the same Yes they would get from a
                ' user who chose to save.
                Return MsgBoxResult.Yes
            End If
        End Function

        ''' <summary>
        ''' Prompts the user if they want to delete the object.
        ''' </summary>
        ''' <param name="Description">Description of the object, e.g. "Measure".</param>
        ''' <returns>User's response of OK or CANCEL.</returns>
        Public Function PromptDelete(ByVal Description As String, Optional ByVal sExtraLine As String = "") As MsgBoxResult
            ' IIf evaluates both branches, which is harmless here since both are plain strings.
            ' With Description "Measure" and an extra line, the message is the question, a blank
            ' line, then that extra line; an empty extra line adds nothing.
            Return MsgBox("Are you sure you want to delete this " & Description & "?" & IIf(Util.Empty(sExtraLine), "", vbCrLf & vbCrLf & sExtraLine), _
                MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Confirm Deletion")
        End Function

#End Region

#Region "Dialogs"

#Region "Shortcuts"

        ''' <summary>
        ''' Opens a browse image dialog and returns the path.
        ''' </summary>
        Public Function BrowseImage(Optional ByVal Title As String = Nothing) As String

            ' Starts as Nothing and afterwards holds the folder of the last picked image; this
            ' value is separate from the Static folders kept by BrowseFile and BrowseSaveFile.
            Static DefaultDirectory As String

            ' The first call opens in the user's Pictures folder.
            If DefaultDirectory Is Nothing Then DefaultDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)

            Dim oDlg As New OpenFileDialog
            If Title IsNot Nothing Then oDlg.Title = Title
            ' Filter strings alternate label and pattern list separated by pipes, giving two
            ' entries here: the picture types and all files.
            oDlg.Filter = "All Picture Formats (*.emf;*.wmf;*.jpg;*.jpeg;*.png;*.bmp;*.gif)|*.emf;*.wmf;*.jpg;*.jpeg;*.png;*.bmp;*.gif|All Files|*.*"
            oDlg.InitialDirectory = DefaultDirectory
            ' RestoreDirectory puts the process current directory back after the dialog closes, so
            ' the last folder has to be remembered in DefaultDirectory instead.
            oDlg.RestoreDirectory = True
            oDlg.ShowReadOnly = True
            ' Only Cancel is treated as no choice; any other result is taken as a picked file.
            If oDlg.ShowDialog = DialogResult.Cancel Then
                Return Nothing
            Else
                ' The next call opens where this pick was made.
                DefaultDirectory = IO.Path.GetDirectoryName(oDlg.FileName)
                Return oDlg.FileName
            End If
        End Function

        ''' <summary>
        ''' Opens a browse file dialog and returns the path.
        ''' </summary>
        ''' <param name="FilterIndex">Index for the default selected item in the Filter dropdown</param>
        Public Function BrowseFile(Optional ByVal Title As String = Nothing,
                                    Optional ByVal Filter As String = "All Files (*.*)|*.*",
                                    Optional ByVal InitialDirectory As String = Nothing,
                                    Optional ByVal FilterIndex As Int32 = 1) As String

            ' One remembered folder is shared by all BrowseFile calls in the process.
            Static DefaultDirectory As String

            ' An explicit InitialDirectory also becomes the remembered default: after
            ' BrowseFile(InitialDirectory:="C:\Data") a later plain BrowseFile() opens in C:\Data
            ' unless the user picked somewhere else.
            If InitialDirectory IsNot Nothing Then DefaultDirectory = InitialDirectory
            ' With no folder remembered yet, the dialog opens in the user's Documents folder.
            If DefaultDirectory Is Nothing Then DefaultDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

            Dim oDlg As New OpenFileDialog
            If Title IsNot Nothing Then oDlg.Title = Title
            oDlg.Filter = Filter
            ' FilterIndex is 1-based, so the default 1 selects the first label and pattern pair of
            ' Filter.
            oDlg.FilterIndex = FilterIndex
            oDlg.InitialDirectory = DefaultDirectory
            oDlg.RestoreDirectory = True
            oDlg.ShowReadOnly = True
            If oDlg.ShowDialog = DialogResult.Cancel Then
                Return Nothing
            Else
                DefaultDirectory = IO.Path.GetDirectoryName(oDlg.FileName)
                Return oDlg.FileName
            End If
        End Function

        ''' <summary>
        ''' Opens a browse folder dialog and returns the folder Path.
        ''' </summary>
        Public Function BrowseFolder(ByVal BrowserTitle As String, ByVal ErrorString As String, ByVal ErrorTitle As String, _
                                    Optional ByVal DefaultFolder As String = "") As String
            ' The loop exists only for the retry path: a successful or cancelled dialog returns
            ' from inside it.
            Dim oDlg As New System.Windows.Forms.FolderBrowserDialog
            Do
                Try
                    ' Slashes are stripped before the emptiness test, so "", "\" and "//" all fall
                    ' back to the Desktop root. A Nothing DefaultFolder throws here and takes the
                    ' same retry prompt as any other failure.
                    If Util.Empty(DefaultFolder.Replace("/", "").Replace("\", "")) Then
                        oDlg.RootFolder = Environment.SpecialFolder.Desktop
                    Else
                        oDlg.SelectedPath = DefaultFolder
                    End If
                    oDlg.Description = BrowserTitle
                    ' Cancel yields String.Empty here, whereas the file browsers return Nothing,
                    ' so callers must test this result with an emptiness check.
                    If oDlg.ShowDialog = DialogResult.Cancel Then
                        Return String.Empty
                    Else
                        Return oDlg.SelectedPath
                    End If
                Catch ex As Exception
                    ' Retry re-applies the same settings and shows the dialog again; Cancel
                    ' returns String.Empty.
                    If MsgBox(ErrorString, MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation, ErrorTitle) = MsgBoxResult.Retry Then
                        ' Just let it loop again
                    Else
                        Return String.Empty
                    End If
                End Try
            Loop
        End Function

        ''' <summary>
        ''' Opens a browse file dialog and returns the filename.
        ''' </summary>
        Public Function BrowseSaveFile(Optional ByVal Title As String = Nothing, _
                                    Optional ByVal Filter As String = "All Files (*.*)|*.*", _
                                    Optional ByVal InitialDirectory As String = Nothing) As String

            ' Kept apart from BrowseFile's folder, so save and open dialogs each remember their
            ' own last location.
            Static DefaultDirectory As String

            If InitialDirectory IsNot Nothing Then DefaultDirectory = InitialDirectory
            ' Same precedence as BrowseFile: an explicit InitialDirectory first, then the
            ' remembered folder, then Documents.
            If DefaultDirectory Is Nothing Then DefaultDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

            Dim oDlg As New SaveFileDialog
            If Title IsNot Nothing Then oDlg.Title = Title
            oDlg.Filter = Filter
            oDlg.InitialDirectory = DefaultDirectory
            ' No ShowReadOnly or FilterIndex is set here, so the first filter entry is selected.
            oDlg.RestoreDirectory = True

            If oDlg.ShowDialog = DialogResult.Cancel Then
                Return Nothing
            Else
                ' The folder of the chosen save path is remembered for the next call.
                DefaultDirectory = IO.Path.GetDirectoryName(oDlg.FileName)
                Return oDlg.FileName
            End If
        End Function

#End Region

#End Region

#Region "Errors"

        ''' <summary>
        ''' The control argument must not be Nothing, since its Parent is read before any check.
        ''' </summary>
        Public Function GetParentErrorProvider(ByVal control As Control) As ErrorProvider
            ' The search starts at the parent, so a GarnoDor Form passed in directly is not used.
            ' Nothing comes back when no ancestor is one.
            control = control.Parent
            While control IsNot Nothing
                ' The nearest matching ancestor wins, so for nested GarnoDor forms the innermost
                ' one's ErrorProvider is returned.
                If TypeOf control Is MinuteTraq.GarnoDor.Controls.Form Then
                    Return DirectCast(control, MinuteTraq.GarnoDor.Controls.Form).ErrorProvider
                Else
                    control = control.Parent
                End If
            End While
            Return Nothing
        End Function

#End Region

#Region "First/Last Name"

        ''' <summary>
        ''' Fills two controls from one name string, writing a control only when it is empty unless
        ''' Overwrite is True. Or does not short-circuit, so both FirstName and LastName must be
        ''' non-Nothing.
        ''' </summary>
        Public Sub SplitName(ByVal Source As String, ByVal FirstName As Control, ByVal LastName As Control, Optional ByVal Overwrite As Boolean = False)
            Dim sFirstName As String = Nothing
            Dim sLastName As String = Nothing
            ' Both parts start as Nothing, so sLastName stays Nothing when Source has neither a
            ' comma nor a space.
            SplitName(Source, sFirstName, sLastName)
            If Overwrite Or FirstName.Text.Length = 0 Then FirstName.Text = sFirstName
            If Overwrite Or LastName.Text.Length = 0 Then LastName.Text = sLastName
        End Sub
        ''' <summary>
        ''' Source must not be Nothing, since it is trimmed first. The LastName argument is not
        ''' written when Source has no comma or space, so it keeps the value it had on entry.
        ''' </summary>
        Public Sub SplitName(ByVal Source As String, ByRef FirstName As String, ByRef LastName As String)
            Dim iLetter As Int32
            Source = Source.Trim
            iLetter = InStr(Source, ",")
            ' A comma means "Last, First" order: "Doe, Jane" gives LastName "Doe" and FirstName
            ' "Jane", and anything after the first comma goes to FirstName.
            If iLetter > 0 Then
                LastName = Left(Source, iLetter - 1).Trim
                FirstName = Mid(Source, iLetter + 1).Trim
            Else
                ' Without a comma the first space splits the string: "Jane Q Doe" gives FirstName
                ' "Jane" and LastName "Q Doe".
                iLetter = InStr(Source, " ")
                If iLetter > 0 Then
                    FirstName = Left(Source, iLetter - 1).Trim
                    LastName = Mid(Source, iLetter + 1).Trim
                Else
                    ' A single word such as "Jane" is treated as a first name only.
                    FirstName = Source
                End If
            End If
        End Sub

#End Region

#Region "Control Values"

        ''' <summary>
        ''' A missing control counts as empty, so callers can test optional controls without their
        ''' own Nothing check.
        ''' </summary>
        Public Function ControlEmpty(ByVal oControl As Control) As Boolean
            If oControl Is Nothing Then Return True
            Return Util.Empty(oControl.Text)
        End Function

#End Region

#Region "List Items Handled Outside of the List Form"

        ''' <summary>
        ''' Validates what the user typed into a ComboTextBox against the named list and sets
        ''' e.Cancel to keep or release focus. The outcome depends on whether the text exists in the
        ''' data and on the user's answer to the not-found or inactive-item prompts.
        ''' </summary>
        Public Sub Combo_NotInList(ByVal combo As MinuteTraq.GarnoDor.Controls.ComboTextBox, _
           ByVal ListName As String, ByVal ListNamePrompt As String, _
           ByVal e As System.ComponentModel.CancelEventArgs, _
           Optional ByVal NameField As String = Nothing, _
           Optional ByVal DisableQuickAdd As Boolean = False, _
           Optional ByVal DisableInactive As Boolean = False)

            ' The typed text is captured before DoAutoComplete runs, so the prompts and a new
            ' setup form see the text as entered, whatever the autocomplete does to it.
            Dim sValue1 As String = combo.Text

            Dim oResult As ListItemNotFoundResult
            Dim oDB As M2Common.DB = Nothing
            Dim oItem As Infragistics.Win.ValueListItem = combo.SelectedItem

            'set NameField, which is the display name
            If NameField Is Nothing Then NameField = ListName & "Name"

            ' The data lookup only runs when the combo has no matching item; a non-Nothing result
            ' means the text exists in the data but not among the combo's items.
            If oItem Is Nothing Then oDB = Main.Data.VerifyMissing(ListName, combo.Text)
            If oDB IsNot Nothing Then
                ' Autocomplete is retried so that a value the data knows can still be matched to
                ' an item already in the list.
                combo.DoAutoComplete()
                oItem = combo.SelectedItem
            End If

            ' Reached when VerifyMissing returned Nothing, and also when it was never called
            ' because an item was already selected.
            If oDB Is Nothing Then

                oResult = Main.App.OpenListItemNotFound(ListNamePrompt, sValue1)

                ' Answers other than Cancel and Setup leave e.Cancel as the event supplied it.
                If oResult = ListItemNotFoundResult.Cancel Then
                    e.Cancel = True

                ElseIf oResult = ListItemNotFoundResult.Setup Then
                    ' Focus is held only when the setup dialog is cancelled; a saved new entry
                    ' lets validation pass.
                    e.Cancel = SetupNew(ListName, sValue1) = DialogResult.Cancel

                End If
            Else
                ' The text exists in the data but autocomplete still found no item, which is
                ' handled as an inactive entry.
                If oItem Is Nothing Then

                    Dim oInactiveItemFound As InactiveItemFoundResult
                    ' DisableInactive skips the prompt and goes straight to the use-once path.
                    If DisableInactive Then
                        oInactiveItemFound = InactiveItemFoundResult.UseOnce
                    Else
                        oInactiveItemFound = Main.App.OpenInactiveItemFound(ListNamePrompt, sValue1)
                    End If
                    Select Case oInactiveItemFound
                        Case InactiveItemFoundResult.Cancel
                            e.Cancel = True
                        Case InactiveItemFoundResult.MakeActive
                            ' Reactivation uses combo.Value, not the typed text, as the key passed
                            ' to MakeActive.
                            Main.Data.MakeActive(ListName, combo.Value)
                            e.Cancel = False
                        ' This answer leaves e.Cancel untouched.
                        Case InactiveItemFoundResult.UseNewSaveOld
                            'not supported at this time
                        Case InactiveItemFoundResult.UseOnce
                            ' The first row of the returned table supplies the item: column 0 as
                            ' its value and the NameField column as its text, so with the default
                            ' NameField a "Department" list reads "DepartmentName". The item is
                            ' added to this combo only.
                            oItem = combo.Items.Add(oDB.Tables(ListName).Rows(0).Item(0), oDB.Tables(ListName).Rows(0).Item(NameField))
                            combo.SelectedItem = oItem
                            e.Cancel = False
                    End Select

                Else ' oItem isn't nothing

                    ' Autocomplete found a match, so the value is accepted.
                    e.Cancel = False
                End If

            End If

        End Sub

        ''' <summary>
        ''' Option Compare Text makes these cases case-insensitive, so "department" opens the
        ''' department form too. Each form is created with the typed value, and an unsupported list
        ''' throws, which Combo_NotInList does not catch.
        ''' </summary>
        Private Function SetupNew(ByVal ListName As String, ByVal Value1 As String) As System.Windows.Forms.DialogResult
            Select Case ListName
                Case "Department"
                    Dim frmD As New frmDepartment(Value1)
                    Return Main.App.OpenDialog(frmD, True)
                Case "MeetingLocation"
                    Dim frmD As New frmMeetingLocation(Value1)
                    Return Main.App.OpenDialog(frmD, True)
                Case "BudgetSource"
                    Dim frmBudgetSource As New frmBudgetSource(Value1)
                    Return Main.App.OpenDialog(frmBudgetSource, True)
                Case Else
                    Throw New Exception("Setup New is not supported for the " & ListName & " list.")
            End Select
        End Function

#End Region

        ''' <summary>
        ''' If creating or showing the bug form itself fails, that second exception is swallowed and
        ''' a plain message box shows the original exception's message.
        ''' </summary>
        Public Sub ShowBugCatcher(ByVal BugEx As Exception)
            Try
                Dim oBC As New frmBugCatcher(BugEx)
                oBC.ShowDialog()
            Catch
                MsgBox("An unhandled exception has occured." & ControlChars.CrLf & BugEx.Message, MsgBoxStyle.Critical, "Unhandled Exception")
            End Try
        End Sub

        ''' <summary>
        ''' Sets ctlResize to the requested width, then shrinks it by ctlExtra's shortfall until
        ''' ctlExtra reaches iMinExtraWidth, which relies on ctlExtra resizing as ctlResize changes.
        ''' With iNewWidth 500, iMinExtraWidth 120 and ctlExtra at 80, ctlResize drops to 460 and
        ''' the loop ends once ctlExtra grows to 120.
        ''' </summary>
        Public Sub SetSplitWidth(ByVal ctlResize As Control, ByVal iNewWidth As Int32, ByVal ctlExtra As Control, ByVal iMinExtraWidth As Int32)
            ctlResize.Width = iNewWidth
            ' The counter caps the loop at 100 passes, so a ctlExtra that never grows cannot hang
            ' the UI; ctlResize is then reduced by the shortfall on every pass.
            Dim ctr As Int32 = 100
            While ctr > 0 AndAlso ctlExtra.Width < iMinExtraWidth
                ctlResize.Width = ctlResize.Width - (iMinExtraWidth - ctlExtra.Width)
                ctr -= 1
            End While
        End Sub

        ''' <summary>
        ''' The vertical twin of SetSplitWidth: the same shortfall loop and 100-pass cap, applied to
        ''' heights.
        ''' </summary>
        Public Sub SetSplitHeight(ByVal ctlResize As Control, ByVal iNewHeight As Int32, ByVal ctlExtra As Control, ByVal iMinExtraHeight As Int32)
            ctlResize.Height = iNewHeight
            Dim ctr As Int32 = 100
            While ctr > 0 AndAlso ctlExtra.Height < iMinExtraHeight
                ctlResize.Height = ctlResize.Height - (iMinExtraHeight - ctlExtra.Height)
                ctr -= 1
            End While
        End Sub

        ''' <summary>
        ''' Zero in the Static cache means not yet measured; the 96 fallbacks are not cached, so a
        ''' later call made once a main form exists measures the real value.
        ''' </summary>
        Public Function GetDpiX() As Integer
            Static lngDpiX As Integer
            If lngDpiX > 0 Then Return lngDpiX
            If Main.App.MainForm Is Nothing Then Return 96
            Dim oGraphics As Drawing.Graphics = Main.App.MainForm.CreateGraphics
            If oGraphics Is Nothing Then Return 96
            ' The horizontal DPI of the main form's surface is cached for the rest of the process.
            lngDpiX = CInt(oGraphics.DpiX)
            Return lngDpiX
        End Function

        ''' <summary>
        ''' Walks the ancestors, not the control itself, and returns True at the first standard or
        ''' Infragistics tab page that reports itself invisible. Any other ancestor type is stepped
        ''' through even when hidden.
        ''' </summary>
        Public Function IsBeingHiddenByTab(ByVal oControl As Control) As Boolean
            If oControl Is Nothing Then Return False
            oControl = oControl.Parent
            While oControl IsNot Nothing
                If TypeOf oControl Is TabPage Then
                    ' Visible reports False when any of the page's own ancestors is hidden, so a
                    ' tab page on a form that is not shown also counts as hidden.
                    If CType(oControl, TabPage).Visible Then
                        oControl = oControl.Parent
                    Else
                        Return True
                    End If

                ElseIf TypeOf oControl Is Infragistics.Win.UltraWinTabControl.UltraTabPageControl Then
                    If CType(oControl, Infragistics.Win.UltraWinTabControl.UltraTabPageControl).Visible = True Then
                        oControl = oControl.Parent
                    Else
                        Return True
                    End If

                Else
                    oControl = oControl.Parent
                End If
            End While
            Return False
        End Function

        Public Sub SaveFontSize(ByRef FontSize As Single, ByVal NewValue As Object)
            ' Only numeric values of at least 4 are taken: "10.5" stores 10.5, while "3" or "abc"
            ' leave FontSize as it was.
            If IsNumeric(NewValue) AndAlso CDec(NewValue) >= 4 Then
                FontSize = CSng(NewValue)
            End If
        End Sub

        ''' <summary>
        ''' Suspends layout on the whole tree, runs fnLayout, and resumes in the Finally block, so a
        ''' throwing fnLayout still leaves every control resumed.
        ''' </summary>
        Public Sub PerformLayout(ByVal oControl As Control, ByVal fnLayout As Action(Of Control))
            Try
                StandardUtil.SuspendLayoutRecursive(oControl)
                fnLayout(oControl)
            Finally
                StandardUtil.ResumeLayoutRecursive(oControl)
            End Try
        End Sub

        ''' <summary>
        ''' Parents are suspended before their children.
        ''' </summary>
        Public Sub SuspendLayoutRecursive(ByVal oControl As Control)
            ' Any failing control is skipped instead of stopping the walk.
            On Error Resume Next
            oControl.SuspendLayout()
            For Each oCtrl As Control In oControl.Controls
                StandardUtil.SuspendLayoutRecursive(oCtrl)
            Next
        End Sub

        ''' <summary>
        ''' Children resume before their parent, so the parent's own layout pass runs last, over
        ''' children that have already settled.
        ''' </summary>
        Public Sub ResumeLayoutRecursive(ByVal oControl As Control)
            On Error Resume Next
            For Each oCtrl As Control In oControl.Controls
                StandardUtil.ResumeLayoutRecursive(oCtrl)
            Next
            ' ResumeLayout() with no argument also performs any layout that was held back while
            ' suspended.
            oControl.ResumeLayout()
        End Sub

#Region "Layout"

        ''' <summary>
        ''' The parent is taken from the first control, so all the controls are expected to share
        ''' that parent.
        ''' </summary>
        Public Sub DistributeEvenly(ByVal ParamArray aControls() As Control)
            If aControls.Length = 0 Then Return
            DistributeEvenlyEx(aControls(0).Parent, aControls)
        End Sub
        Public Sub DistributeEvenlyEx(ByVal oParent As Control, ByVal ParamArray aControls() As Control)
            If Util.Empty(aControls) Then Exit Sub

            'get total width
            Dim iTotalWidth As Int32 = 0
            For Each oControl As Control In aControls
                iTotalWidth += oControl.Width
            Next

            'get leeway (extra space)
            Dim iLeeway As Int32 = CInt((oParent.Width - iTotalWidth) / (aControls.Length + 1))
            ' When the controls are wider than the parent they are placed edge to edge from 0 and
            ' run past the right side.
            If iLeeway < 0 Then iLeeway = 0

            'distribute the controls
            Dim iLeft As Int32 = iLeeway
            For Each oControl As Control In aControls
                oControl.Left = iLeft
                iLeft += oControl.Width + iLeeway
            Next

        End Sub

        ''' <summary>
        ''' Follows ActiveControl down through nested containers and returns the deepest focused
        ''' leaf, or the innermost container itself when it has no active control.
        ''' </summary>
        Public Function ActiveControl(ByVal oControl As ContainerControl) As Control
            If oControl Is Nothing Then Return Nothing
            'traverse the tree until we get a control that is not a container
            While oControl IsNot Nothing AndAlso oControl.ActiveControl IsNot Nothing AndAlso TypeOf oControl.ActiveControl Is ContainerControl
                ' The TypeOf test in the loop condition guarantees the active control fits the
                ' ContainerControl variable.
                oControl = oControl.ActiveControl
            End While
            'return whatever we got
            If oControl.ActiveControl IsNot Nothing Then
                Return oControl.ActiveControl
            Else
                Return oControl
            End If
        End Function

        ''' <summary>
        ''' Stacks the visible controls top to bottom; hidden ones are skipped without moving and
        ''' take no space. Spacing 6, top 10, a visible A 20 high, a hidden B, then C: A.Top becomes
        ''' 10 and C.Top 36.
        ''' </summary>
        Public Sub StackItems(ByVal iSpacing As Integer, ByVal iTop As Integer, ByVal ParamArray oControls() As Control)
            Dim oLast As Control = Nothing
            For Each oCtrl As Control In oControls
                If oCtrl.Visible Then
                    If oLast IsNot Nothing Then
                        oCtrl.Top = oLast.Bottom + iSpacing
                        oCtrl.Left = oLast.Left
                    Else
                        oCtrl.Top = iTop
                        ' The left edge comes from oControls(0), the first control passed even if
                        ' it is hidden, and all later visible controls copy it.
                        oCtrl.Left = oControls(0).Left
                    End If
                    oLast = oCtrl
                End If
            Next
        End Sub

        ''' <summary>
        ''' The horizontal mirror of StackItems: visible controls run left to right from iLeft with
        ''' iSpacing between them, all taking the top of oControls(0).
        ''' </summary>
        Public Sub StackItemsHorizontally(ByVal iSpacing As Integer, ByVal iLeft As Integer, ByVal ParamArray oControls() As Control)
            Dim oLast As Control = Nothing
            For Each oCtrl As Control In oControls
                If oCtrl.Visible Then
                    If oLast IsNot Nothing Then
                        oCtrl.Left = oLast.Right + iSpacing
                        oCtrl.Top = oLast.Top
                    Else
                        oCtrl.Top = oControls(0).Top
                        oCtrl.Left = iLeft
                    End If
                    oLast = oCtrl
                End If
            Next
        End Sub

#End Region

        Public Sub PlaySoundAsync(ByVal Sound As ApplicationSound)
            ' Returns at once; the enum value is boxed as the work item's state and the sound
            ' plays on a pool thread.
            Threading.ThreadPool.QueueUserWorkItem(
               New Threading.WaitCallback(AddressOf PlaySoundThreaded),
               Sound)
        End Sub

        Private Sub PlaySoundThreaded(ByVal oSound As Object)
            ' Unboxes the state back to the enum and plays synchronously on that pool thread.
            StandardUtil.PlaySound(CType(oSound, ApplicationSound))
        End Sub

        Public Sub PlaySound(ByVal Sound As ApplicationSound)
            Dim sPath As String = Nothing

            'if there is no app, then play the sound anyway
            If Main.App IsNot Nothing Then
                ' Once an app exists its setting decides, and a disabled setting skips the file
                ' lookup as well.
                If Not Main.App.AudioFeedbackEnabled Then Exit Sub
            End If

            'get path
            Select Case Sound
                Case M2Common.ApplicationSound.None : Exit Sub
                Case M2Common.ApplicationSound.Alert : sPath = "Alert.wav"
                Case M2Common.ApplicationSound.Click : sPath = "Click.wav"
                Case M2Common.ApplicationSound.Delete : sPath = "Delete.wav"
                Case M2Common.ApplicationSound.Dialog : sPath = "Dialog.wav"
                Case M2Common.ApplicationSound.Memorize : sPath = "Memorize.wav"
                Case M2Common.ApplicationSound.NewItem : sPath = "NewItem.wav"
                Case M2Common.ApplicationSound.Record : sPath = "Record.wav"
                Case M2Common.ApplicationSound.Send : sPath = "Send.wav"
                Case M2Common.ApplicationSound.TimesUp : sPath = "TimesUp.wav"
                Case M2Common.ApplicationSound.ZoomIn : sPath = "ZoomIn.wav"
                Case M2Common.ApplicationSound.ZoomOut : sPath = "ZoomOut.wav"
            End Select
            ' The file is looked for relative to the current directory, in the directory itself,
            ' then ..\Media\Sounds, then .\Media\Sounds; the first hit wins.
            If IO.File.Exists(".\" & sPath) Then
                sPath = ".\" & sPath
            ElseIf IO.File.Exists("..\Media\Sounds\" & sPath) Then
                sPath = "..\Media\Sounds\" & sPath
            ElseIf IO.File.Exists(".\Media\Sounds\" & sPath) Then
                sPath = ".\Media\Sounds\" & sPath
            End If

            'play the wav file
            API.PlayWave(sPath, False)

        End Sub

        Public Function GetEmbeddedImage(ByVal Path As String) As Bitmap
            Try
                ' Resources are read from the assembly that contains frmMain.
                Dim oAssembly As Reflection.Assembly = GetType(frmMain).Module.Assembly
                ' Folder separators become dots to form the manifest name: "Images\Logo.png" is
                ' looked up as "MinuteTraq.Images.Logo.png".
                Path = Path.Replace("\", ".").Replace("/", ".")
                ' The resource stream is left open, which a Bitmap made from a stream needs for
                ' its whole lifetime.
                Return New Bitmap(oAssembly.GetManifestResourceStream("MinuteTraq." & Path))
            Catch ex As Exception
                ' A missing resource or unreadable data makes this return Nothing instead of
                ' throwing.
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Same resource naming as GetEmbeddedImage, decoded as an icon; any failure returns
        ''' Nothing.
        ''' </summary>
        Public Function GetEmbeddedIcon(ByVal Path As String) As Icon
            Try
                Dim oAssembly As Reflection.Assembly = GetType(frmMain).Module.Assembly
                Path = Path.Replace("\", ".").Replace("/", ".")
                Return New Icon(oAssembly.GetManifestResourceStream("MinuteTraq." & Path))
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        Public Function CanEmbedWindowsMedia() As Boolean
            ' An Object is used as a three-state cache: Nothing until the first call, then the
            ' boxed Boolean answer for the rest of the process.
            Static oMediaPlayerVersion As Object
            If oMediaPlayerVersion Is Nothing Then
                Dim oVersion = WindowMediaPlayerVersion()
                ' Needs a detected player with major version 9 or later; an undetected version
                ' counts as False.
                oMediaPlayerVersion = (oVersion IsNot Nothing AndAlso oVersion.Major >= 9)
            End If
            Return CBool(oMediaPlayerVersion)
        End Function

        ''' <summary>
        ''' This will return true if another instance is already running. Returns false if only one instance is running.
        ''' </summary>
        Public Function IsAnotherInstance() As Boolean
            Try
                ' The count includes this process, so more than one means another process with the
                ' same name exists, wherever its executable lives. Any failure counts as no other
                ' instance.
                Return Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Defaults to this process's name, skips processes that have already exited, and returns
        ''' the one with the earliest StartTime, or Nothing when none remain.
        ''' </summary>
        Public Function GetOldestProcess(Optional ProcessName As String = Nothing) As Process
            Dim result As Process = Nothing
            If ProcessName Is Nothing Then ProcessName = Process.GetCurrentProcess.ProcessName
            Dim ps() As Process = Process.GetProcessesByName(ProcessName)
            For Each p As Process In ps
                If p.HasExited Then Continue For
                If result Is Nothing Then
                    result = p
                Else
                    If result.StartTime > p.StartTime Then
                        result = p
                    End If
                End If
            Next
            Return result
        End Function

        Public Sub LaunchURL(ByVal URL As String)
            If Not Util.Empty(URL) Then
                ' URLs over 2001 characters are cut to 1998, a %-escape broken by the cut is
                ' dropped, and the result is padded with dots to exactly 2001 characters.
                If URL.Length > 2001 Then
                    URL = URL.Remove(1998, URL.Length - 1998)
                    Dim i As Int32 = URL.LastIndexOf("%")
                    ' If the last '%' sits in one of the final two positions its escape was cut
                    ' short: for a 1998-character string, a '%' at index 1996 or 1997 is removed
                    ' along with what follows. With no '%' at all, LastIndexOf gives -1 and
                    ' nothing is removed.
                    If i >= URL.Length - 2 Then
                        URL = URL.Remove(i, URL.Length - i)
                    End If
                    ' A 1997-character remainder gets four dots, so every truncated URL ends
                    ' exactly 2001 characters long.
                    URL = URL.PadRight(2001, "."c)
                End If
                Process.Start(URL)
            End If
        End Sub

        Public Sub LaunchMailTo(ByVal Recipients As String, ByVal RecipientsCC As String, _
           ByVal Subject As String, ByVal Body As String)

            Dim sMailTo As String = String.Empty
            ' A link is built only when there is a To or a Cc recipient; with only Cc the address
            ' part after "mailto:" is empty.
            If Not Util.Empty(Recipients) OrElse Not Util.Empty(RecipientsCC) Then
                sMailTo = "mailto:" & Util.URLEncode(Recipients)
                sMailTo &= "?Subject=" & Util.URLEncode(Subject)
                If Not Util.Empty(RecipientsCC) Then sMailTo &= "&Cc=" & Util.URLEncode(RecipientsCC)
                ' The body is always appended, even when empty, and each part is encoded on its
                ' own before joining.
                sMailTo &= "&Body=" & Util.URLEncode(Body)
                ' Going through LaunchURL means a long body is cut at the 2001-character limit.
                LaunchURL(sMailTo)
            End If
        End Sub

        Public Function IsOutlookDefaultMailClient() As Object
            ' String.Contains is not affected by Option Compare Text, so the command is lowered
            ' first to match any casing of the executable name.
            Return GetDefaultMailToCommand.ToLower.Contains("outlook.exe")
        End Function

        Public Function GetDefaultMailToCommand() As String
            '' Define the place in the Registry
            Dim regMailClientFull As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("mailto")
            If regMailClientFull Is Nothing Then Return String.Empty

            Dim regShellMailClientFull As Microsoft.Win32.RegistryKey = regMailClientFull.OpenSubKey("shell")
            regMailClientFull.Close()
            If regShellMailClientFull Is Nothing Then Return String.Empty

            Dim regShellOpen As Microsoft.Win32.RegistryKey = regShellMailClientFull.OpenSubKey("open")
            regShellMailClientFull.Close()
            If regShellOpen Is Nothing Then Return String.Empty

            Dim regShellOpenCommand As Microsoft.Win32.RegistryKey = regShellOpen.OpenSubKey("command")
            regShellOpen.Close()
            If regShellOpenCommand Is Nothing Then Return String.Empty

            '' Read the value of the '(Default)' key (data type REG_SZ)
            Dim sMailClientFull As String = CStr(regShellOpenCommand.GetValue(""))
            regShellOpenCommand.Close()
            ' A missing value is normalised to String.Empty, which keeps the ToLower call in
            ' IsOutlookDefaultMailClient from failing.
            If Not Util.Empty(sMailClientFull) Then
                Return sMailClientFull
            Else
                Return String.Empty
            End If
        End Function

        ''' <summary>
        ''' Creates an Outlook .msg file using parameters. 
        ''' </summary>
        ''' <param name="sRecipients">Optional.</param>
        ''' <param name="sCC">Optional.</param>
        ''' <param name="sSubject">Optional.</param>
        ''' <param name="sHTMLBody">Optional.</param>
        ''' <param name="sSavePath">Required. Path must be valid.</param>
        Public Sub CreateEmailMessageFile(sRecipients As String, sCC As String, sSubject As String, sHTMLBody As String, sTextBody As String, sSavePath As String)
            ' Aspose licensing is set up before any Aspose type is used.
            AsposeUtil.InitLicenses()
            Dim oMailMessage As New Aspose.Email.Mail.MailMessage

            ' Each non-empty part is set once; the recipient and CC strings are each passed to a
            ' single Add call.
            If Not Util.Empty(sRecipients) Then oMailMessage.[To].Add(sRecipients)
            If Not Util.Empty(sCC) Then oMailMessage.CC.Add(sCC)
            If Not Util.Empty(sSubject) Then oMailMessage.Subject = sSubject
            If Not Util.Empty(sTextBody) Then oMailMessage.TextBody = sTextBody

            ' With an HTML body the message is flagged as HTML; a plain text body given as well is
            ' still kept.
            If Not Util.Empty(sHTMLBody) Then
                oMailMessage.HtmlBody = sHTMLBody
                oMailMessage.IsBodyHtml = True
            Else
                oMailMessage.IsBodyHtml = False
            End If

            Dim mMessage = Aspose.Email.Outlook.MapiMessage.FromMailMessage(oMailMessage)
            ' The unsent MAPI flag saves the .msg as a draft still being composed, not as a
            ' received message.
            mMessage.SetMessageFlags(Aspose.Email.Outlook.MapiMessageFlags.MSGFLAG_UNSENT)
            mMessage.Save(sSavePath)
        End Sub

        ''' <summary>
        ''' A function that returns a list of invalid email address used in the create email function.
        ''' </summary>
        Public Function GetInvalidEmailAddresses(message As M2Common.EmailNotification) As String
            ' Each ';'-separated address is tried on a throwaway MailMessage, and those the
            ' library rejects are collected with "; " after each. An empty result means every
            ' address was accepted.
            Dim sInvalidAddresses As String = ""
            Dim oMailMessage As New Aspose.Email.Mail.MailMessage

            If Not Util.Empty(message.Recipients) Then
                For Each recipient In message.Recipients.Split(";"c)
                    Try
                        oMailMessage.[To].Add(recipient)
                    Catch ex As Exception
                        sInvalidAddresses += recipient + "; "
                    End Try
                Next
            End If
            If Not Util.Empty(message.RecipientsCC) Then
                ' CC addresses are checked the same way, through the same To collection.
                For Each recipient In message.RecipientsCC.Split(";"c)
                    Try
                        oMailMessage.[To].Add(recipient)
                    Catch ex As Exception
                        sInvalidAddresses += recipient + "; "
                    End Try
                Next
            End If


            Return sInvalidAddresses
        End Function

        ''' <summary>
        ''' Used for making squigle lines.
        ''' </summary>
        ''' <param name="X">The x location value for drawing the squigle lines. Start the location at X.</param>
        ''' <param name="Y">The y location of the drawing for the lines. Starts the location at Y. </param>
        ''' <param name="Width">Amount of width you would like the squigle lines. The larger the width is the longer the squigle lines will be.</param>
        Public Function GetSquiglePoints(ByVal X As Int32, ByVal Y As Int32, ByVal Width As Single) As Drawing.Point()
            Dim i As Int32
            Dim bUp As Boolean = True
            ' Integer division gives one segment per 2 units of width, and the array holds iCount
            ' + 1 points.
            Dim iCount As Int32 = CInt(Width \ 2)
            Dim aPoints(iCount) As Drawing.Point

            ' Each point moves 2 to the right and alternately 2 down or back up. Width 10 gives 6
            ' points: (X,Y), (X+2,Y+2), (X+4,Y), and so on up to (X+10,Y+2).
            For i = 0 To iCount
                aPoints(i) = New Drawing.Point(X, Y)
                X += 2
                If bUp Then
                    Y += 2
                Else
                    Y -= 2
                End If
                bUp = Not bUp
            Next

            Return aPoints
        End Function

        ''' <summary>
        ''' Searches only the direct children, returning the first whose Name matches; under Option
        ''' Compare Text "btnOK" also matches "BTNOK".
        ''' </summary>
        Public Function FindControlByName(ByVal Controls As Control.ControlCollection, ByVal Name As String) As Control
            For Each oControl As Control In Controls
                If oControl.Name = Name Then Return oControl
            Next
            Return Nothing
        End Function

#Region "Autoscale Controls"

        ''' <summary>
        ''' Scales the children of oControl, not oControl itself, by how far its current size
        ''' differs from its saved size. Saved 400x300 and now 600x300 gives factors 1.5 and 1, so a
        ''' child saved at X 20 moves to 30.
        ''' </summary>
        Public Sub AutoScaleControls(ByVal List As Hashtable, ByVal oControl As Control, Optional ByVal ScaleChildren As Boolean = True)
            Dim oDefault As AutoScaleDefault
            Dim decScaleH, decScaleV As Decimal
            If List IsNot Nothing Then
                ' A Hashtable returns Nothing for an unknown key, so a control that was never
                ' saved is left alone.
                oDefault = DirectCast(List.Item(oControl.Name), AutoScaleDefault)
                If oDefault IsNot Nothing Then
                    decScaleH = CDec(oControl.Width / oDefault.Rect.Width)
                    decScaleV = CDec(oControl.Height / oDefault.Rect.Height)
                    ' At 1:1 nothing is touched, which saves a pass over the tree.
                    If decScaleH <> 1 OrElse decScaleV <> 1 Then
                        AutoScaleControls(List, oControl.Controls, decScaleH, decScaleV, ScaleChildren)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Controls absent from the list keep their bounds, but their children are still visited
        ''' when ScaleChildren is True.
        ''' </summary>
        Public Sub AutoScaleControls(ByVal List As Hashtable, ByVal Controls As Control.ControlCollection, ByVal HScale As Decimal, ByVal VScale As Decimal, Optional ByVal ScaleChildren As Boolean = True)
            Dim oDefault As AutoScaleDefault
            If List IsNot Nothing Then
                For Each oControl As Control In Controls
                    oDefault = DirectCast(List.Item(oControl.Name), AutoScaleDefault)
                    ' Each control is scaled from its saved rectangle, not its current one, so
                    ' repeated calls with the same factors do not compound.
                    If oDefault IsNot Nothing Then AutoScaleControl(oControl, oDefault, HScale, VScale)
                    If ScaleChildren AndAlso oControl.Controls.Count > 0 Then AutoScaleControls(List, oControl.Controls, HScale, VScale, ScaleChildren)
                Next
            End If
        End Sub

        Public Sub AutoScaleControl(ByVal oControl As Control, ByVal Original As AutoScaleDefault, ByVal HScale As Decimal, ByVal VScale As Decimal)
            ' CInt rounds halves to even, so a saved X of 15 at factor 1.5 gives 22.
            oControl.SetBounds(CInt(Original.Rect.X * HScale), _
                CInt(Original.Rect.Y * VScale), _
                CInt(Original.Rect.Width * HScale), _
                CInt(Original.Rect.Height * VScale))
            ' A saved font size of 0 or less keeps the current font. Otherwise the smaller factor
            ' is used so the text fits both directions: size 8 with factors 1.5 and 1.2 becomes
            ' 9.6.
            If Original.FontSize > 0 Then
                oControl.Font = New Font(oControl.Font.FontFamily, _
                    (CType(Original.FontSize, Single) * CSng(Math.Min(HScale, VScale))), _
                    oControl.Font.Style)
            End If
        End Sub

        Public Sub AutoScaleControl(ByVal oControl As Control, ByVal Original As Rectangle, ByVal Scale As Decimal)
            ' Rectangle.IsEmpty is True only when X, Y, width and height are all zero, and such a
            ' rectangle leaves the control unchanged. Otherwise one factor scales both axes.
            If Not Original.IsEmpty Then
                oControl.SetBounds(CInt(Original.X * Scale), _
                    CInt(Original.Y * Scale), _
                    CInt(Original.Width * Scale), _
                    CInt(Original.Height * Scale))
            End If
        End Sub

        ''' <summary>
        ''' Must run on the untouched layout before any AutoScaleControls call. Hashtable.Add throws
        ''' on a repeated key, so every control in the tree needs a distinct Name, empty names
        ''' included, and a second save into the same table throws.
        ''' </summary>
        Public Sub AutoScaleSaveDefaults(ByVal List As Hashtable, ByVal oControl As Control)
            List.Add(oControl.Name, New AutoScaleDefault(oControl))
            For Each oCtrl As Control In oControl.Controls
                AutoScaleSaveDefaults(List, oCtrl)
            Next
        End Sub

#End Region

#Region "Form Size"

        Public Function HasMultipleDisplays() As Boolean
            Return Screen.AllScreens.Length > 1
        End Function

        Public Function GetFormScreen(ByVal oFrm As Form) As Screen
            ' The form's center decides its screen, rounded to whole pixels.
            Dim oCenter As New Point(CInt(oFrm.Left + oFrm.Width / 2), CInt(oFrm.Top + oFrm.Height / 2))
            For Each oScreen As Screen In Screen.AllScreens
                ' The tests are strict and Bounds.Right is exclusive, so a center on a shared edge
                ' matches no screen: a center at X 1920 fails both 0-1920 and a screen starting at
                ' 1920, and the result is Nothing.
                If oCenter.X > oScreen.Bounds.Left Then
                    If oCenter.X < oScreen.Bounds.Right Then
                        If oCenter.Y > oScreen.Bounds.Top Then
                            If oCenter.Y < oScreen.Bounds.Bottom Then
                                Return oScreen
                            End If
                        End If
                    End If
                End If
            Next
            Return Nothing
        End Function

        Public Function GetOtherScreen(ByVal oScreen As Screen) As Screen
            For Each oItem As Screen In Screen.AllScreens
                ' Returns the first screen in AllScreens whose hash code differs from the one
                ' passed; with three or more screens that is not necessarily the next one.
                If oItem.GetHashCode <> oScreen.GetHashCode Then Return oItem
            Next
            ' With a single display the same screen comes back.
            Return oScreen
        End Function

        Public Sub FillFormToScreen(ByVal oFrm As Form, ByVal oScreen As Screen)
            'This is the only way to properly fill a form to a screen in 
            'dual monitor setups.  Have to un-maximize it, move it, then remaximize it.
            oFrm.WindowState = FormWindowState.Normal
            ' Moving to the screen's top-left corner while in Normal state places the form on that
            ' screen before it is maximized.
            oFrm.Left = oScreen.Bounds.Left
            oFrm.Top = oScreen.Bounds.Top
            oFrm.WindowState = FormWindowState.Maximized
        End Sub

        Public Sub FillToParent(ByVal oControl As Control, ByVal fPreserveX As Boolean, ByVal fPreserveY As Boolean)
            ' A preserved X keeps Left and mirrors it as the right margin: Left 10 in a 500-wide
            ' parent gives width 480. Without it the control spans the parent's full width from 0.
            ' Y works the same way with Top and the height.
            oControl.SetBounds( _
                CInt(IIf(fPreserveX, oControl.Left, 0)), _
                CInt(IIf(fPreserveY, oControl.Top, 0)), _
                CInt(IIf(fPreserveX, oControl.Parent.Width - (oControl.Left * 2), oControl.Parent.Width)), _
                CInt(IIf(fPreserveY, oControl.Parent.Height - (oControl.Top * 2), oControl.Parent.Height)))
        End Sub

        Public Sub CenterInParent(ByVal oControl As Windows.Forms.Control, Optional ByVal oParent As Windows.Forms.Control = Nothing, Optional ByVal fHorizontal As Boolean = True, Optional ByVal fVertical As Boolean = True)
            If oParent Is Nothing Then oParent = oControl.Parent
            ' Integer division drops the half pixel: a 101-wide control in a 300-wide parent goes
            ' to X 99.
            Dim oPoint As New Drawing.Point((oParent.Width - oControl.Width) \ 2, (oParent.Height - oControl.Height) \ 2)
            ' A disabled axis keeps the control's current coordinate, so centering can be limited
            ' to one direction.
            oControl.Location = New Drawing.Point( _
                CInt(IIf(fHorizontal, oPoint.X, oControl.Location.X)), _
                CInt(IIf(fVertical, oPoint.Y, oControl.Location.Y)))
        End Sub

        ''' <summary>
        ''' This Sub will delete the file links given to it from the MediaFTP credentials of current agency.
        ''' </summary>
        ''' <param name="sRemoteFileName">File name that will be deleted. </param>
        Public Sub DeleteFTPMediaFile(ByVal sRemoteFileName As String)
            Dim ftp As Aspose.Network.Ftp.FtpClient = Nothing

            Try

                ' A DBNull cannot be converted to String, so any missing login, server or password
                ' value ends the call quietly before the assignments below.
                If IsDBNull(M2Common.Main.Master.CurrentAgency.MediaFTPUsername) Then Exit Sub
                If IsDBNull(M2Common.Main.Master.CurrentAgency.MediaFTPServer) Then Exit Sub
                If IsDBNull(M2Common.Main.Master.CurrentAgency.MediaFTPPassword) Then Exit Sub

                Dim sUserName As String = M2Common.Main.Master.CurrentAgency.MediaFTPUsername
                Dim sPassword As String = M2Common.Main.Master.CurrentAgency.MediaFTPPassword
                Dim sServer As String = M2Common.Main.Master.CurrentAgency.MediaFTPServer
                Dim sFolder As String
                If IsDBNull(M2Common.Main.Master.CurrentAgency.MediaFTPFolder) Then
                    sFolder = String.Empty
                Else
                    sFolder = M2Common.Main.Master.CurrentAgency.MediaFTPFolder
                    ' The folder is normalised to start and end with '/': "media" becomes
                    ' "/media/". Without a folder the bare file name is used.
                    If Not sFolder.EndsWith("/") Then sFolder &= "/"
                    If Not sFolder.StartsWith("/") Then sFolder = "/" & sFolder
                End If

                Dim sRemotePath As String = sFolder & sRemoteFileName

                ftp = New Aspose.Network.Ftp.FtpClient(sServer, sUserName, sPassword)
                ftp.Connect(True)

                ' Exit Sub inside the Try still runs the Finally block, so the client is
                ' disconnected on this path too.
                If Not ftp.Exists(sRemotePath) Then Exit Sub

                'Delete the remote file
                ftp.Delete(sRemotePath)

            Catch ex As Exception
                ' Failures are shown to the user, not rethrown, so callers learn nothing about the
                ' outcome.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Unable to Delete the Media file")
            Finally
                If ftp IsNot Nothing Then ftp.Disconnect()
            End Try
        End Sub

#End Region


#Region "Microsoft Office Apps"

        ''' <summary>
        ''' Each member is mapped to an Application ProgID inside IsMSAppInstalled.
        ''' </summary>
        Public Enum MSApplication
            Word
            Access
            Excel
            Publisher
            PowerPoint
            InfoPath
            Outlook
        End Enum

        Public Function IsMSAppInstalled(ByVal App As MSApplication) As Boolean
            Dim sRegClassID As String = Nothing
            Dim oClassID As Microsoft.Win32.RegistryKey = Nothing
            Dim oRoot As Microsoft.Win32.RegistryKey = Nothing
            Dim sAppGUID As String
            Dim oAppKey As Microsoft.Win32.RegistryKey = Nothing
            Try
                Select Case App
                    Case MSApplication.Access : sRegClassID = "Access.Application\CLSID"
                    Case MSApplication.Excel : sRegClassID = "Excel.Application\CLSID"
                    Case MSApplication.Word : sRegClassID = "Word.Application\CLSID"
                    Case MSApplication.Publisher : sRegClassID = "Publisher.Application\CLSID"
                    Case MSApplication.PowerPoint : sRegClassID = "PowerPoint.Application\CLSID"
                    Case MSApplication.InfoPath : sRegClassID = "InfoPath.Application\CLSID"
                    Case MSApplication.Outlook : sRegClassID = "Outlook.Application\CLSID"
                End Select
                ' Resolves ProgID\CLSID to a class GUID, reads that class's LocalServer32 command
                ' line, reduces it to the executable path and checks the file exists. Any missing
                ' step returns False.
                oRoot = Microsoft.Win32.Registry.ClassesRoot
                If oRoot Is Nothing Then Return False
                oClassID = oRoot.OpenSubKey(sRegClassID)
                If oClassID Is Nothing Then Return False
                sAppGUID = CType(oClassID.GetValue(Nothing), String)
                If sAppGUID Is Nothing OrElse sAppGUID.Length = 0 Then Return False
                oAppKey = oRoot.OpenSubKey("CLSID\" & sAppGUID & "\LocalServer32")
                If oAppKey Is Nothing Then Return False
                Dim sPath As String = CType(oAppKey.GetValue(Nothing), String)
                If sPath Is Nothing OrElse sPath.Length = 0 Then Return False
                'Cleaup path in case there is more than an exe path in the key
                If sPath.IndexOf(" /") >= 0 Then sPath = sPath.Substring(0, sPath.IndexOf(" /"))
                'Cleaup path in case there are additional options on the exe itself
                If sPath.IndexOf(".exe") >= 0 Then sPath = sPath.Substring(0, sPath.IndexOf(".exe") + 4)
                sPath = sPath.Trim(Chr(34))
                ' GetFullPath throws on a path with invalid characters, which the Catch turns into
                ' False.
                sPath = System.IO.Path.GetFullPath(sPath)
                Return System.IO.File.Exists(sPath)
            Catch ex As Exception
                Return False
            Finally
                ' Each key opened here is closed in the Finally block, whichever Return was taken.
                If oAppKey IsNot Nothing Then
                    oAppKey.Close()
                    oAppKey = Nothing
                End If
                If oClassID IsNot Nothing Then
                    oClassID.Close()
                    oClassID = Nothing
                End If
                If oRoot IsNot Nothing Then
                    oRoot.Close()
                    oRoot = Nothing
                End If
            End Try

        End Function

        ''' <summary>
        ''' Returns true when Microsoft Word is found on the current machine.
        ''' </summary>
        ''' <remarks>Microsoft DocX: Update Feature; looks in HKCU, HKLM</remarks>
        Public Function IsMsWordPrePreinstalled() As Boolean
            ' The App Paths entry is read from the current-user hive first and from the machine
            ' hive only when the first has no path value.
            Dim sKey As String = "Software\Microsoft\Windows\CurrentVersion\App Paths\winword.exe"
            Dim oCurrentUser As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser
            Dim oLocalMachine As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine

            Dim oKey As Microsoft.Win32.RegistryKey = Nothing
            Try
                Dim sPath As String
                If oCurrentUser IsNot Nothing Then
                    oKey = oCurrentUser.OpenSubKey(sKey)
                    If oKey IsNot Nothing Then
                        sPath = CType(oKey.GetValue(Nothing), String)
                        If sPath IsNot Nothing AndAlso sPath.Length > 0 Then
                            ' A path found under the current user decides the result even if the
                            ' file is gone; the machine hive is not consulted then.
                            Return IO.File.Exists(sPath)
                        End If
                    End If
                End If

                If oLocalMachine IsNot Nothing Then
                    ' The current-user key is closed before the variable is reused, since the
                    ' Finally block only closes the last one.
                    If oKey IsNot Nothing Then oKey.Close()
                    oKey = oLocalMachine.OpenSubKey(sKey)
                    If oKey IsNot Nothing Then
                        sPath = CType(oKey.GetValue(Nothing), String)
                        If sPath IsNot Nothing AndAlso sPath.Length > 0 Then
                            Return IO.File.Exists(sPath)
                        End If
                    End If
                End If
                Return False
            Catch ex As Exception
                Return False
            Finally
                If oKey IsNot Nothing Then
                    oKey.Close()
                    oKey = Nothing
                End If
                If oCurrentUser IsNot Nothing Then
                    oCurrentUser.Close()
                    oCurrentUser = Nothing
                End If
                If oLocalMachine IsNot Nothing Then
                    oLocalMachine.Close()
                    oLocalMachine = Nothing
                End If
            End Try
        End Function

        Public Function WindowMediaPlayerVersion() As Version
            Dim oKey As Microsoft.Win32.RegistryKey = Nothing
            Dim sVersion As String = Nothing
            Try
                ' Two Active Setup component keys are tried in turn; a key counts only when
                ' IsInstalled equals 1 and it has a Version value.
                oKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey( _
                    "Software\Microsoft\Active Setup\Installed Components\" & _
                    "{22d6f312-b0f6-11d0-94ab-0080c74c7e95}", False)
                If oKey IsNot Nothing AndAlso oKey.GetValue("IsInstalled", 0) = 1 Then
                    sVersion = CStr(oKey.GetValue("Version", Nothing))
                Else
                    If oKey IsNot Nothing Then oKey.Close()
                    oKey = Nothing
                End If
                ' The second key is tried only when the first gave no version.
                If sVersion Is Nothing Then
                    oKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey( _
                        "Software\Microsoft\Active Setup\Installed Components\" & _
                        "{6BF52A52-394A-11d3-B153-00C04F79FAA6}", False)
                    If oKey IsNot Nothing AndAlso oKey.GetValue("IsInstalled", 0) = 1 Then
                        sVersion = CStr(oKey.GetValue("Version", Nothing))
                    End If
                End If
                If sVersion Is Nothing Then Return Nothing
                ' Commas become dots and spaces are removed, so "12, 0, 7601, 17514" parses as
                ' 12.0.7601.17514; a string Version cannot parse throws and returns Nothing.
                sVersion = sVersion.Replace(",", ".").Trim.Replace(" ", String.Empty)
                Return New Version(sVersion)
            Catch ex As Exception
                Return Nothing
            Finally
                If oKey IsNot Nothing Then
                    oKey.Close()
                    oKey = Nothing
                End If
            End Try
        End Function

        Public Function IsWindowsMediaPlayerRegisteredAndInstalled() As Boolean
            Try
                ' Follows the version-independent ProgID's CurVer to the versioned ProgID, then
                ' its CLSID, then the InprocServer32 path, and reports whether that file exists.
                ' Any exception along the chain gives False.
                Dim sVersionIndependent As String = CType(Util.GetRegValue("HKEY_CLASSES_ROOT\MediaPlayer.MediaPlayer\CurVer", Nothing, Nothing), String)
                Dim sVersionSpecific As String = CType(Util.GetRegValue("HKEY_CLASSES_ROOT\" & sVersionIndependent & "\CLSID", Nothing, Nothing), String)
                Dim sExe As String = CType(Util.GetRegValue("HKEY_CLASSES_ROOT\CLSID\" & sVersionSpecific & "\InprocServer32", Nothing, Nothing), String)
                Return IO.File.Exists(sExe)
            Catch ex As Exception
                Return False
            End Try
        End Function

#End Region

        ''' <summary>
        ''' Wraps sText in a RichTextBox and returns the .rtf
        ''' </summary>
        Public Function TextToRTF(ByVal sText As String) As String
            ' sText must not be Nothing. Text that already contains the "\rtf1" marker is returned
            ' unchanged, so the call can be repeated on its own output.
            If sText.IndexOf("\rtf1") = -1 Then
                ' A throwaway RichTextBox converts the plain text into a complete RTF document,
                ' which is read back through its Rtf property before the box is disposed.
                Dim oRTB As New RichTextBox With {.Text = sText}
                sText = oRTB.Rtf
                oRTB.Dispose()
            End If
            Return sText
        End Function

        Public Function CreateWritePermissionCheckFile(ByVal sFolder As String) As String
            ' The probe file always has the same name, so an earlier probe in the folder is
            ' replaced.
            Dim sFile As String = sFolder & "\writecheck.txt"
            Try

                If IO.File.Exists(sFile) Then IO.File.Delete(sFile)
                ' Create returns an open stream, which is closed at once to leave an empty file
                ' behind; the file is not deleted here.
                IO.File.Create(sFile).Close()

                Return sFile

            Catch ex As Exception
                ' An empty string means the folder could not be written to, for any reason, so
                ' callers test for "" rather than catching exceptions.
                Return ""
            End Try
        End Function

    End Module ' StandardUtil

End Namespace
