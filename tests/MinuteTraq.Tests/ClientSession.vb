Imports NUnit.Framework
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' Test helper: the program as Main's default path runs it (the main window, connected to the stand-in server
''' as admin of agency master; MINUTETRAQ_SERVER gives another host:port than 127.0.0.1:8002), for the tests
''' that open forms from the main window's commands. Connects once and stays connected until a test disconnects.
''' Also the steps the form tests share: the window a command opened, a click on a tool, a link or a grid row as
''' the user makes it, dialogs and message boxes answered from a timer, and the windows closed after each test.
''' </summary>
Public Module ClientSession

    Private WithEvents moAnswerer As Timer
    Private miAnswer As DialogResult
    Private moTexts As List(Of String)
    Private moWatch As Timer
    Private ReadOnly moUnanswered As New List(Of String)
    Private ReadOnly moUnhandled As New List(Of String)

    Public ReadOnly Property Server As String
        Get
            Return Util.Ne(Environment.GetEnvironmentVariable("MINUTETRAQ_SERVER"), "127.0.0.1:8002")
        End Get
    End Property

    Public Sub Connect()
        If Main.App IsNot Nothing AndAlso Main.App.MainForm IsNot Nothing AndAlso Not Main.App.MainForm.IsDisposed AndAlso Main.Data IsNot Nothing AndAlso Main.Data.Connected Then Exit Sub
        Dim oMaster As New M2Common.ClientMasterData("MinuteTraq", M2Common.Util.M2CommonVersion, Function() Main.Data.Cache, Function(t, id, f) Main.Data.GetCachedFilePath(t, id, f))
        M2Common.Main.Initialize(Function() oMaster)
        ' As Main does, an exception a window's handler leaves is caught (kept for the test's end) rather than ending the
        ' program's windows, so it fails the test that caused it, not every later one.
        RemoveHandler Application.ThreadException, AddressOf KeepUnhandled
        AddHandler Application.ThreadException, AddressOf KeepUnhandled
        Main.Data = New MinuteTraqData
        Main.App = New MinuteTraqApp
        Main.App.Load()
        Main.App.OpenMainForm()
        Main.App.ConnectTo(False, Server, "master", 100000, "admin", "admin")
    End Sub

    ''' <summary>
    ''' Runs the action on the first modal form of type T that opens (a dialog or message box that the code
    ''' under test shows modally), from a timer of this thread, which the dialog's own message loop runs.
    ''' </summary>
    Public Sub OnShown(Of T As Form)(action As Action(Of T))
        OnFirst(Function(f) TypeOf f Is T AndAlso f.Visible AndAlso f.Modal, Sub(f) action(DirectCast(f, T)))
    End Sub

    ''' <summary>Runs the action on the first open form that fits, from a timer that the dialog's own message loop runs.</summary>
    Private Sub OnFirst(fnFits As Func(Of Form, Boolean), action As Action(Of Form))
        Dim oTimer As New Timer With {.Interval = 100}
        AddHandler oTimer.Tick, Sub()
                                    Dim oForm = Application.OpenForms.OfType(Of Form).FirstOrDefault(fnFits)
                                    If oForm Is Nothing Then Exit Sub
                                    oTimer.Stop()
                                    oTimer.Dispose()
                                    action(oForm)
                                End Sub
        oTimer.Start()
    End Sub

    ''' <summary>Lets the forms handle their pending messages (there is no message loop in a test).</summary>
    Public Sub DoEvents()
        For i = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>Lets the forms handle their messages for the time given (fnUntil: until it holds, within that time).</summary>
    Private Sub HandleMessagesFor(iMilliseconds As Integer, Optional fnUntil As Func(Of Boolean) = Nothing)
        Dim dEnd = Date.Now.AddMilliseconds(iMilliseconds)
        Do While Date.Now < dEnd AndAlso Not (fnUntil IsNot Nothing AndAlso fnUntil())
            DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>A name no other test uses.</summary>
    Public Function UniqueName(sPrefix As String) As String
        Return sPrefix & " " & Guid.NewGuid.ToString("N").Substring(0, 12)
    End Function

    ''' <summary>The last open form of type T (after the pending messages): the one the last command opened.</summary>
    Public Function OpenedForm(Of T As Form)() As T
        DoEvents()
        Dim oForm = Application.OpenForms.OfType(Of T)().LastOrDefault(Function(f) Not f.IsDisposed)
        Assert.IsNotNull(oForm, GetType(T).Name & " is open.")
        Return oForm
    End Function

    ''' <summary>Clicks the toolbar button the tool of this key shows on the form (by its caption, as the user sees it); gives the button.</summary>
    Public Function ClickTool(oForm As Form, oManager As UltraToolbarsManager, sKey As String) As ToolStripItem
        Dim sCaption = If(oManager.Tools(sKey).SharedProps.Caption, sKey)
        Dim oItem = ToolStripsOf(oForm).SelectMany(Function(s) s.Items.OfType(Of ToolStripItem)()).FirstOrDefault(Function(i) i.Text = sCaption AndAlso i.Available)
        Assert.IsNotNull(oItem, "The toolbar shows " & sKey & ".")
        oItem.PerformClick()
        DoEvents()
        Return oItem
    End Function

    Friend Iterator Function ToolStripsOf(oControl As Control) As IEnumerable(Of ToolStrip)
        For Each oChild As Control In oControl.Controls
            If TypeOf oChild Is ToolStrip Then Yield DirectCast(oChild, ToolStrip)
            For Each oStrip In ToolStripsOf(oChild)
                Yield oStrip
            Next
        Next
    End Function

    ''' <summary>Clicks a menu command by its captions, as the user does (each menu opened in turn: "Tools", "PDF Printer", "PDF Inbox").</summary>
    Public Sub ClickMenu(oForm As Form, ParamArray aCaptions As String())
        Dim oItems As List(Of ToolStripItem) = ToolStripsOf(oForm).SelectMany(Function(s) s.Items.OfType(Of ToolStripItem)()).ToList()
        Dim oItem As ToolStripItem = Nothing
        For i = 0 To aCaptions.Length - 1
            Dim sCaption = aCaptions(i)
            oItem = oItems.FirstOrDefault(Function(t) (t.Text & "").Replace("&", "") = sCaption AndAlso t.Available)
            Assert.IsNotNull(oItem, "The menu shows " & sCaption & ".")
            If i < aCaptions.Length - 1 Then
                DirectCast(oItem, ToolStripDropDownItem).ShowDropDown()
                oItems = DirectCast(oItem, ToolStripDropDownItem).DropDownItems.OfType(Of ToolStripItem)().ToList()
            End If
        Next
        oItem.PerformClick()
        DoEvents()
    End Sub

    ''' <summary>Clicks a tool of the main window's toolbar (ListItemKey: the item of a list tool).</summary>
    Public Sub ClickMainTool(ByVal Key As String, Optional ByVal ListItemKey As String = Nothing)
        ClickTool(Main.App.MainForm.tbMain, Key, ListItemKey)
    End Sub

    ''' <summary>Clicks a tool of a toolbar (ListItemKey: the item of a list tool): its ToolClick handlers run as for a click.</summary>
    ''' <summary>Clicks the tool and gives the path and caption of the document window it opens (whose Save is pressed, then Cancel).</summary>
    Public Function OpenedDocument(ByVal oManager As UltraToolbarsManager, ByVal Key As String) As String()
        Dim sPath As String = Nothing, sTitle As String = Nothing
        OnShown(Of frmEditWordDocument)(Sub(f)
                                            sPath = f.OriginalPath
                                            sTitle = f.Text
                                            f.cmdSave.PerformClick()
                                            f.cmdCancel.PerformClick()
                                        End Sub)
        ClickTool(oManager, Key)
        Return {sPath, sTitle}
    End Function

    Public Sub ClickTool(ByVal oManager As UltraToolbarsManager, ByVal Key As String, Optional ByVal ListItemKey As String = Nothing)
        Dim oField = GetType(UltraToolbarsManager).GetField("ToolClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim oHandlers = CType(oField.GetValue(oManager), [Delegate])
        Dim oItem As ListToolItem = If(ListItemKey Is Nothing, Nothing, New ListToolItem(ListItemKey))
        oHandlers.DynamicInvoke(oManager, New ToolClickEventArgs(oManager.Tools(Key), oItem))
        DoEvents()
    End Sub

    ''' <summary>Clicks the link of a link label, as the user does.</summary>
    Public Sub ClickLink(oLink As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(oLink, {New LinkLabelLinkClickedEventArgs(oLink.Links(0))})
        DoEvents()
    End Sub

    Private Declare Function XOpenDisplay Lib "libX11.so.6" (ByVal sName As IntPtr) As IntPtr
    Private Declare Function XFlush Lib "libX11.so.6" (ByVal pDisplay As IntPtr) As Integer
    Private Declare Function XTestFakeMotionEvent Lib "libXtst.so.6" (ByVal pDisplay As IntPtr, ByVal iScreen As Integer, ByVal iX As Integer, ByVal iY As Integer, ByVal iDelay As ULong) As Integer
    Private Declare Function XTestFakeButtonEvent Lib "libXtst.so.6" (ByVal pDisplay As IntPtr, ByVal iButton As UInteger, ByVal iPress As Integer, ByVal iDelay As ULong) As Integer
    Private mpDisplay As IntPtr

    ''' <summary>
    ''' A click of the mouse at the point of the screen as real X input (the mouse moved there and its left button pressed and
    ''' released: the window the X server finds on top there takes it), then the forms' messages handled for the time given (fControl: with Ctrl held down).
    ''' </summary>
    Public Sub ClickScreen(oAt As Point, iThenMilliseconds As Integer, Optional fControl As Boolean = False)
        If mpDisplay = IntPtr.Zero Then mpDisplay = XOpenDisplay(IntPtr.Zero)
        Dim iControl As UInteger = XKeysymToKeycode(mpDisplay, XStringToKeysym("Control_L"))
        XTestFakeMotionEvent(mpDisplay, -1, oAt.X, oAt.Y, 0)
        If fControl Then XTestFakeKeyEvent(mpDisplay, iControl, 1, 0)
        XTestFakeButtonEvent(mpDisplay, 1, 1, 0)
        XTestFakeButtonEvent(mpDisplay, 1, 0, 0)
        XFlush(mpDisplay)
        HandleMessagesFor(iThenMilliseconds)
        If fControl Then XTestFakeKeyEvent(mpDisplay, iControl, 0, 0)
        XFlush(mpDisplay)
    End Sub

    ''' <summary>
    ''' A drag of the mouse from one point of the screen to another as real X input (the left button pressed there, the mouse moved
    ''' in steps and released), sent from a thread of its own while the forms' messages are handled here (a drag's own message loop
    ''' runs amid them until the release), then for the time given (fControl: with Ctrl held down).
    ''' </summary>
    Public Sub DragScreen(oFrom As Point, oTo As Point, iThenMilliseconds As Integer, Optional fControl As Boolean = False)
        If mpDisplay = IntPtr.Zero Then mpDisplay = XOpenDisplay(IntPtr.Zero)
        Dim iControl As UInteger = XKeysymToKeycode(mpDisplay, XStringToKeysym("Control_L"))
        Dim oMouse As New Threading.Thread(Sub()
                                               XTestFakeMotionEvent(mpDisplay, -1, oFrom.X, oFrom.Y, 0)
                                               If fControl Then XTestFakeKeyEvent(mpDisplay, iControl, 1, 0)
                                               XTestFakeButtonEvent(mpDisplay, 1, 1, 0)
                                               For i = 1 To 12
                                                   XFlush(mpDisplay)
                                                   Threading.Thread.Sleep(100)
                                                   XTestFakeMotionEvent(mpDisplay, -1, oFrom.X + (oTo.X - oFrom.X) * i \ 12, oFrom.Y + (oTo.Y - oFrom.Y) * i \ 12, 0)
                                               Next
                                               XFlush(mpDisplay)
                                               Threading.Thread.Sleep(500)
                                               XTestFakeButtonEvent(mpDisplay, 1, 0, 0)
                                               If fControl Then XTestFakeKeyEvent(mpDisplay, iControl, 0, 0)
                                               XFlush(mpDisplay)
                                           End Sub)
        oMouse.Start()
        Do While oMouse.IsAlive
            DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        HandleMessagesFor(iThenMilliseconds)
    End Sub

    Private Declare Function XTestFakeKeyEvent Lib "libXtst.so.6" (ByVal pDisplay As IntPtr, ByVal iKeycode As UInteger, ByVal iPress As Integer, ByVal iDelay As ULong) As Integer
    Private Declare Function XKeysymToKeycode Lib "libX11.so.6" (ByVal pDisplay As IntPtr, ByVal iKeysym As IntPtr) As Byte
    Private Declare Ansi Function XStringToKeysym Lib "libX11.so.6" (ByVal sName As String) As IntPtr

    ''' <summary>
    ''' Keys (X key names: "Escape", "End", "x"; a chord's joined by "+", "Control_L+s", held together) pressed and released in turn as real X input, to the window that has the
    ''' keyboard, then the forms' messages handled for the time given in a message loop, as the program's own runs (which gives
    ''' keys to the menu that has the keyboard); within a program's own loop that runs already, no dialog open (the kiosk's: a test's
    ''' steps run from its timer), as ClickScreen does, since a loop run here would end that one as it ends (Mono).
    ''' </summary>
    Public Sub PressKeys(iThenMilliseconds As Integer, ParamArray aKeys As String())
        PressKeys(Nothing, iThenMilliseconds, aKeys)
    End Sub

    ''' <summary>PressKeys, the forms' messages then handled until the keys' result shows (fnHandled holds; a busy machine takes its time), 30 s at most: the test's assert then tells what the keys did not reach.</summary>
    Public Sub PressKeys(fnHandled As Func(Of Boolean), ParamArray aKeys As String())
        PressKeys(fnHandled, 30000, aKeys)
    End Sub

    Private Sub PressKeys(fnHandled As Func(Of Boolean), iThenMilliseconds As Integer, aKeys As String())
        If mpDisplay = IntPtr.Zero Then mpDisplay = XOpenDisplay(IntPtr.Zero)
        For Each sKey In aKeys
            Dim aCodes = sKey.Split("+"c).Select(Function(s) CUInt(XKeysymToKeycode(mpDisplay, XStringToKeysym(s)))).ToArray()
            For Each iCode In aCodes : XTestFakeKeyEvent(mpDisplay, iCode, 1, 0) : Next
            For Each iCode In aCodes.Reverse() : XTestFakeKeyEvent(mpDisplay, iCode, 0, 0) : Next
        Next
        XFlush(mpDisplay)
        If Application.MessageLoop AndAlso Not Application.OpenForms.Cast(Of Form).Any(Function(f) f.Modal) Then
            HandleMessagesFor(iThenMilliseconds, fnHandled)
            Exit Sub
        End If
        Dim oLoop As New ApplicationContext
        Dim dEnd = Date.Now.AddMilliseconds(iThenMilliseconds)
        Using oEnd As New Timer With {.Interval = If(fnHandled Is Nothing, iThenMilliseconds, 50)}
            AddHandler oEnd.Tick, Sub() If fnHandled Is Nothing OrElse fnHandled() OrElse Date.Now >= dEnd Then oLoop.ExitThread()
            oEnd.Start()
            Application.Run(oLoop)
        End Using
    End Sub

    ''' <summary>A click amid the node's text as real X input (ClickScreen), then the forms' messages handled for the time given.</summary>
    Public Sub ClickNode(oNode As TreeNode, iThenMilliseconds As Integer)
        ClickScreen(oNode.TreeView.PointToScreen(New Point(oNode.Bounds.X + oNode.Bounds.Width \ 2, oNode.Bounds.Y + oNode.Bounds.Height \ 2)), iThenMilliseconds)
    End Sub

    ''' <summary>Makes the grid row of the record the active one, as a click on it does.</summary>
    Public Sub SelectRow(oGrid As Infragistics.Win.UltraWinGrid.UltraGrid, sKeyColumn As String, iID As Integer)
        DoEvents()
        Dim oRow = MTCUtil.InfragisticsUtil.Grid_FindRow(oGrid, sKeyColumn, CStr(iID))
        Assert.IsNotNull(oRow, "The list shows the record " & iID & ".")
        oGrid.ActiveRow = oRow
    End Sub

    ''' <summary>Clicks a grid's cell as the user's mouse does (the view focused, pressed, released and clicked amid the cell, scrolled into view if it is not shown; iRow a row of the view, its add row too).</summary>
    Public Sub ClickCell(ByVal Grid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal iRow As Integer, ByVal sColumn As String)
        Dim oView = Grid.Controls.OfType(Of DataGridView).Single
        Dim iColumn = oView.Columns(sColumn).Index
        ' a cell beyond the grid's width or cut at the right (the planner's meeting columns) is scrolled to the middle as the user drags
        ' the scroll bar: Mono's view follows neither FirstDisplayedScrollingColumnIndex nor HorizontalScrollingOffset set in code, and
        ' a press on a cell out of view scrolls it in under the pointer, so the release fell on another column or none
        Dim oShown = oView.GetCellDisplayRectangle(iColumn, iRow, False)
        If oShown.Right > oView.ClientSize.Width Then
            Dim oBar = oView.Controls.OfType(Of HScrollBar).Single
            oBar.Value = Math.Max(0, Math.Min(oBar.Maximum - oBar.LargeChange + 1, oBar.Value + oShown.X + oShown.Width \ 2 - oView.ClientSize.Width \ 2))
            GetType(ScrollBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oBar, {New ScrollEventArgs(ScrollEventType.ThumbPosition, oBar.Value, ScrollOrientation.HorizontalScroll)})
        End If
        Dim oAt = oView.GetCellDisplayRectangle(iColumn, iRow, False)
        oView.Focus() ' the press gives it the focus
        For Each sEvent In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(DataGridView).GetMethod(sEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oView, {New MouseEventArgs(MouseButtons.Left, 1, oAt.X + oAt.Width \ 2, oAt.Y + oAt.Height \ 2, 0)})
        Next
        DoEvents()
    End Sub

    ''' <summary>The editor stayed open after OK, with the error shown at the control.</summary>
    Public Sub AssertRefused(oForm As GarnoDor.Controls.Form, oControl As Control, sError As String)
        DoEvents()
        Assert.IsFalse(oForm.IsDisposed, "The editor stays open.")
        Assert.AreEqual(sError, oForm.ErrorProvider.GetError(oControl))
    End Sub

    ''' <summary>
    ''' The errors the form's validation shows beside its fields (name: error). The controls are listed
    ''' first: Mono's ErrorProvider adds its icon window beside each control it is asked about (which a
    ''' tab control, holding only its pages, refuses).
    ''' </summary>
    Public Function Errors(oForm As GarnoDor.Controls.Form) As String
        Return String.Join(" | ", AllControls(oForm).ToList().Where(Function(c) Not TypeOf c.Parent Is TabControl AndAlso oForm.ErrorProvider.GetError(c) <> "").Select(Function(c) c.Name & ": " & oForm.ErrorProvider.GetError(c)))
    End Function

    Private Function AllControls(oParent As Control) As IEnumerable(Of Control)
        Return oParent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>A new picture (PNG) in the temporary folder.</summary>
    Public Function TempPicture() As String
        Dim sPath = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".png")
        Using oBitmap As New Drawing.Bitmap(16, 16)
            oBitmap.Save(sPath, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return sPath
    End Function

    ''' <summary>A new file in the temporary folder with the extension and text.</summary>
    Public Function TempFile(sExtension As String, sText As String) As String
        Dim sPath = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString("N") & sExtension)
        IO.File.WriteAllText(sPath, sText)
        Return sPath
    End Function

    ''' <summary>The files the session keeps (its cache and work files) are gone, as a second user (another HOME and temp folder) starts without them.</summary>
    Public Sub RemoveLocalFiles()
        For Each sFile In {Main.Data.CachePath, Main.Data.WorkPath}.SelectMany(Function(d) IO.Directory.GetFiles(d, "*", IO.SearchOption.AllDirectories))
            IO.File.Delete(sFile)
        Next
    End Sub

    ''' <summary>Answers the next file dialog (Open) with the file, typed in as the user does.</summary>
    Public Sub OnFileDialog(sPath As String)
        OnShown(Of Form)(Sub(f)
                             AllControls(f).OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = sPath ' the file name, not the file types (a list)
                             AllControls(f).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                         End Sub)
    End Sub

    ''' <summary>Runs the action on the message box that the code under test shows next.</summary>
    Public Sub OnMessageBox(ByVal action As Action(Of Form))
        OnDialog("MessageBoxForm", action)
    End Sub

    ''' <summary>
    ''' Runs the action on the next visible form whose type is named TypeName (a dialog of the
    ''' framework: "Form" for an input box).
    ''' </summary>
    Public Sub OnDialog(ByVal TypeName As String, ByVal action As Action(Of Form))
        OnFirst(Function(f) f.Visible AndAlso f.GetType.Name = TypeName, action)
    End Sub

    ''' <summary>Closes the next message box the program shows, keeping its text in the list given.</summary>
    Public Sub AnswerMessage(ByVal oTexts As List(Of String))
        OnMessageBox(Sub(m)
                         oTexts.Add(MessageText(m))
                         m.Close()
                     End Sub)
    End Sub

    ''' <summary>The text of a message box (Mono's form draws it and keeps it in a field).</summary>
    Public Function MessageText(ByVal oBox As Form) As String
        Return String.Join(" ", oBox.GetType.GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(oBox))).ToArray)
    End Function

    ''' <summary>
    ''' From now on answers every message box (a modal window) with the result; the texts of those
    ''' answered (caption: message) are in the returned list.
    ''' </summary>
    Public Function AnswerMessageBoxes(iAnswer As DialogResult) As List(Of String)
        miAnswer = iAnswer
        moTexts = New List(Of String)
        If moAnswerer Is Nothing Then moAnswerer = New Timer With {.Interval = 100}
        moAnswerer.Start()
        Return moTexts
    End Function

    Private Sub moAnswerer_Tick(sender As Object, e As EventArgs) Handles moAnswerer.Tick
        ' The program's own dialogs (frm...) and file dialogs are left to OnShown and OnFileDialog.
        Dim oBox = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.Modal AndAlso Not f.GetType().Name.StartsWith("frm") AndAlso Not AllControls(f).Any(Function(c) c.GetType().Name = "MWFFileView"))
        If oBox Is Nothing Then Exit Sub
        moTexts.Add(oBox.Text & ": " & MessageText(oBox))
        oBox.DialogResult = miAnswer
    End Sub

    ''' <summary>
    ''' A message box nobody answers within two seconds is closed and noted, and the test fails with its text
    ''' in CloseOpenForms (a test never hangs on an unexpected box).
    ''' </summary>
    Public Sub StartMessageWatch()
        moUnanswered.Clear()
        Dim oSeen As New Dictionary(Of Form, Date)
        moWatch = New Timer With {.Interval = 250}
        AddHandler moWatch.Tick, Sub()
                                     For Each oBox In Application.OpenForms.OfType(Of Form)().Where(Function(f) f.Visible AndAlso f.GetType().Name = "MessageBoxForm").ToList()
                                         If Not oSeen.ContainsKey(oBox) Then oSeen(oBox) = Now
                                         If Now.Subtract(oSeen(oBox)).TotalSeconds < 2 Then Continue For
                                         moUnanswered.Add(oBox.Text & ": " & MessageText(oBox))
                                         oBox.Close()
                                     Next
                                 End Sub
        moWatch.Start()
    End Sub

    ''' <summary>
    ''' Closes the forms a test opened, without save prompts (one a closing window asks is answered No), leaving the
    ''' main windows (closing one disconnects); then stops answering and watching message boxes.
    ''' </summary>
    Public Sub CloseOpenForms()
        AnswerMessageBoxes(DialogResult.No)
        For Each oForm In Application.OpenForms.OfType(Of Form)().Where(Function(f) TypeOf f IsNot frmMain).ToList()
            Dim oQuiet = oForm.GetType().GetMethod("Close", New Type() {GetType(Boolean)})
            If oQuiet IsNot Nothing Then oQuiet.Invoke(oForm, New Object() {True}) Else oForm.Close()
        Next
        DoEvents()
        moAnswerer.Stop()
        If moWatch IsNot Nothing Then moWatch.Dispose()
        moWatch = Nothing
        Dim sUnanswered = String.Join(" | ", moUnanswered.Concat(moUnhandled))
        moUnanswered.Clear()
        moUnhandled.Clear()
        If sUnanswered <> "" Then Assert.Fail("Unexpected message: " & sUnanswered)
    End Sub

    Private Sub KeepUnhandled(sender As Object, e As Threading.ThreadExceptionEventArgs)
        moUnhandled.Add("Unhandled: " & e.Exception.ToString())
    End Sub

    ''' <summary>A meeting group (board, council or commission) of the agency.</summary>
    Public Function MeetingGroupID() As Integer
        Return CInt(Main.Data.Cache.Department.Select("MeetingGroup = True")(0)("DepartmentID"))
    End Function

    ''' <summary>A meeting on the server at the time given.</summary>
    Public Function SaveMeeting(dMeeting As Date) As M2Common.DB_1_0.MeetingRow
        Dim ds As New M2Common.DB
        Dim oNew = ds.Meeting.NewMeetingRow
        oNew.DepartmentID = MeetingGroupID()
        oNew.MeetingTypeID = Main.Data.Cache.MeetingType(0).MeetingTypeID
        oNew.MeetingLocationID = Main.Data.Cache.MeetingLocation(0).MeetingLocationID
        oNew.MeetingStatusID = M2Common.MeetingStatus.Scheduled
        oNew.MeetingDate = dMeeting
        oNew.ResolutionDueDate = dMeeting.AddDays(-7)
        ds.Meeting.AddMeetingRow(oNew)
        Return Main.Data.MeetingUpdate(ds).Meeting(0)
    End Function

    ''' <summary>A file type of the stand-in server (sRequiredText: the label of its first text field, then required; numbers resetting yearly unless iPolicy says otherwise).</summary>
    Public Function NewLegiFileType(Optional sRequiredText As String = Nothing, Optional iPolicy As M2Common.FormalNumberResetPolicyX = M2Common.FormalNumberResetPolicyX.Yearly) As Short
        Dim ds As New M2Common.DB
        Dim oRow = ds.LegiFileType.NewLegiFileTypeRow
        oRow.LegiFileTypeID = -1 ' numbered by the server
        oRow.FullNumResetPolicyID = iPolicy
        oRow.FullNumFormat = "{YEAR}-{NUM}"
        oRow.LegiFileTypeName = "Ordinance " & Guid.NewGuid.ToString("N").Substring(0, 8)
        oRow.PrintoutTemplateID = CInt(MinuteTraqData.DefaultTemplateFromType(M2Common.TemplateType.ResolutionPrintout)) ' its editor requires one
        If sRequiredText IsNot Nothing Then
            oRow.UserText1Label = sRequiredText
            oRow.UserText1Required = True
        End If
        ds.LegiFileType.AddLegiFileTypeRow(oRow)
        Dim iID As Short = Main.Data.LegiFileTypeUpdate(ds, False).LegiFileType(0).LegiFileTypeID
        Main.Data.LegiFileTypeGet()
        Return iID
    End Function

    ''' <summary>A category of the stand-in server, offered for every file type and department (with the default function and legal notice type given).</summary>
    Public Function NewCategory(Optional iFunction As Integer = 0, Optional iLegalNoticeType As Integer = 0) As Integer
        Dim ds As New M2Common.DB
        Dim oRow = ds.ResolutionCategory.NewResolutionCategoryRow
        oRow.ResolutionCategoryName = "Parks " & Guid.NewGuid.ToString("N").Substring(0, 8)
        oRow.VisibleAllFileTypes = True
        oRow.VisibleAllDepartments = True
        oRow.Inactive = False
        If iFunction <> 0 Then oRow.FunctionalCategoryID = iFunction
        If iLegalNoticeType <> 0 Then oRow.LegalNoticeTypeID = iLegalNoticeType
        ds.ResolutionCategory.AddResolutionCategoryRow(oRow)
        Return Main.Data.ResolutionCategoryUpdate(ds).ResolutionCategory(0).ResolutionCategoryID
    End Function

    ''' <summary>The name of a template of the type given, saved on the server (made here through the data layer; aFile: its .docx).</summary>
    Public Function SavedTemplateName(iType As M2Common.TemplateType, Optional aFile As Byte() = Nothing) As String
        Dim ds As New M2Common.DB
        Dim oRow = ds.Template.NewTemplateRow
        oRow.TemplateName = "Template " & Guid.NewGuid.ToString("N")
        oRow.TemplateTypeID = CByte(iType)
        oRow.FileFormat = "docx"
        oRow.FileData = If(aFile, New Byte() {1, 2, 3})
        oRow.Inactive = False
        oRow.Created = Now
        ds.Template.AddTemplateRow(oRow)
        Main.Data.TemplateUpdate(ds)
        Return oRow.TemplateName
    End Function

    ''' <summary>A meeting at the given time, of the first active meeting type's group (or of the type given), on the server; gives its ID.</summary>
    Public Function AddMeeting(ByVal [When] As Date, Optional iMeetingTypeID As Integer = 0) As Integer
        Dim ds As New M2Common.DB
        Dim oMeeting = ds.Meeting.NewMeetingRow
        Dim oType = Main.Data.Cache.MeetingType.Cast(Of M2Common.DB_1_0.MeetingTypeRow).First(Function(t) If(iMeetingTypeID = 0, Not t.Inactive, t.MeetingTypeID = iMeetingTypeID))
        oMeeting.MeetingDate = [When]
        oMeeting.DepartmentID = oType.MeetingGroupID
        oMeeting.MeetingTypeID = oType.MeetingTypeID
        oMeeting.MeetingStatusID = MeetingStatus.Scheduled
        ds.Meeting.AddMeetingRow(oMeeting)
        Dim dsSaved = Main.Data.MeetingUpdate(ds)
        Return dsSaved.Meeting.Cast(Of M2Common.DB_1_0.MeetingRow).Single(Function(m) m.MeetingDate = [When]).MeetingID
    End Function

    ''' <summary>Saves an agenda of the meeting whose sections are the titles, numbered in their order (added to the data
    ''' from the last to the first with bAddedLastFirst), and returns the server's answer.</summary>
    Public Function AddAgendaOfSections(ByVal iMeetingID As Integer, ByVal aTitles As String(), Optional ByVal bAddedLastFirst As Boolean = False) As M2Common.DB
        Dim ds As New M2Common.DB With {.EnforceConstraints = False}
        Dim oAgenda = ds.Agenda.NewAgendaRow
        oAgenda.MeetingID = iMeetingID
        oAgenda.OutlineFormatID = Main.Data.Cache.OutlineFormat(0).OutlineFormatID
        ds.Agenda.AddAgendaRow(oAgenda)
        For Each i In If(bAddedLastFirst, Enumerable.Range(0, aTitles.Length).Reverse(), Enumerable.Range(0, aTitles.Length))
            Dim oItem = ds.AgendaItem.NewAgendaItemRow
            oItem.AgendaID = oAgenda.AgendaID
            oItem.MinutesItemTypeID = M2Common.MinutesItemType.Section
            oItem.Title = aTitles(i)
            oItem.ItemNum = CShort(i + 1)
            oItem.Sort = oItem.ItemNum
            ds.AgendaItem.AddAgendaItemRow(oItem)
        Next
        Return Main.Data.AgendaUpdate(ds, False)
    End Function

    ''' <summary>A .docx of one paragraph.</summary>
    Public Function WriteDocx(ByVal sText As String) As Byte()
        Using oStream As New IO.MemoryStream
            Using oDoc = DocumentFormat.OpenXml.Packaging.WordprocessingDocument.Create(oStream, DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
                oDoc.AddMainDocumentPart().Document = New DocumentFormat.OpenXml.Wordprocessing.Document(New DocumentFormat.OpenXml.Wordprocessing.Body(New DocumentFormat.OpenXml.Wordprocessing.Paragraph(New DocumentFormat.OpenXml.Wordprocessing.Run(New DocumentFormat.OpenXml.Wordprocessing.Text(sText)))))
            End Using
            Return oStream.ToArray
        End Using
    End Function

    ''' <summary>A one-page PDF with the given line of text.</summary>
    Public Function WritePdf(ByVal sLine As String) As Byte()
        Dim sText As String = "BT /F1 24 Tf 72 700 Td (" & sLine & ") Tj ET"
        Dim aObjects As String() = {
            "<< /Type /Catalog /Pages 2 0 R >>",
            "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
            "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Contents 4 0 R /Resources << /Font << /F1 5 0 R >> >> >>",
            "<< /Length " & sText.Length & " >>" & vbLf & "stream" & vbLf & sText & vbLf & "endstream",
            "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>"}
        Dim sb As New Text.StringBuilder("%PDF-1.4" & vbLf)
        Dim aOffsets As New List(Of Integer)
        For i = 0 To aObjects.Length - 1
            aOffsets.Add(sb.Length)
            sb.Append(i + 1).Append(" 0 obj" & vbLf).Append(aObjects(i)).Append(vbLf & "endobj" & vbLf)
        Next
        Dim iXref As Integer = sb.Length
        sb.Append("xref" & vbLf & "0 " & (aObjects.Length + 1) & vbLf & "0000000000 65535 f " & vbLf)
        For Each iOffset In aOffsets
            sb.Append(iOffset.ToString("0000000000")).Append(" 00000 n " & vbLf)
        Next
        sb.Append("trailer" & vbLf & "<< /Size " & (aObjects.Length + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & iXref & vbLf & "%%EOF")
        Return Text.Encoding.ASCII.GetBytes(sb.ToString())
    End Function
End Module

''' <summary>
''' A fixture of the form tests: connected as Main's path connects (ClientSession.Connect) before each test, and
''' the forms the test opened closed after it (ClientSession.CloseOpenForms).
''' </summary>
Public MustInherit Class ClientSessionFixture

    <SetUp>
    Public Sub ConnectToServer()
        ClientSession.Connect()
    End Sub

    <TearDown>
    Public Sub CloseForms()
        ClientSession.CloseOpenForms()
    End Sub
End Class
