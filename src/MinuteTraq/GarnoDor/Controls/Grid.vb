' Extends the Infragistics grid with two opt-in behaviours and with the FormValidator contract
' that the surrounding form uses. When ExcelArrowNavigation is on, OnKeyDown turns plain arrow
' keys into cell moves. When EditModeOnEnter is on, OnEnter picks a row and a cell and opens an
' editor, and the same switch decides whether arrow moves reopen the editor. Validation starts
' from the WinForms Validating event or from a ReValidate call and goes to OnValidate. OnValidate
' applies the required-row rule and otherwise defers to Validate handlers, reporting errors
' through a lazily resolved ErrorProvider.
Imports Infragistics.Win.UltraWinGrid


Namespace GarnoDor.Controls
    Public Class Grid
        Inherits Infragistics.Win.UltraWinGrid.UltraGrid
        Implements FormValidator

        ''' <summary>
        ''' Backing fields for the two behaviour switches. Both start False, and OnKeyDown and
        ''' OnEnter read them directly rather than through the properties.
        ''' </summary>
        Private mfExcelArrowNavigation As Boolean
        Private mfEditModeOnEnter As Boolean
        Public Event ExcelArrowNavigationChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Event EditModeOnEnterChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        <System.ComponentModel.Category("Behavior"), _
        System.ComponentModel.Description("Indicates that the grid should move between the rows and cells like Excel does when the arrow keys are pressed."), _
        System.ComponentModel.Bindable(True), _
        System.ComponentModel.DefaultValue(False)> _
        Public Property ExcelArrowNavigation() As Boolean
            Get
                Return mfExcelArrowNavigation
            End Get
            Set(ByVal Value As Boolean)
                mfExcelArrowNavigation = Value
                ' The change event is raised on every assignment, even when the new value equals
                ' the old one. The EditModeOnEnter setter below does the same.
                OnExcelArrowNavigationChanged()
            End Set
        End Property
        <System.ComponentModel.Category("Behavior"), _
        System.ComponentModel.Description("Indicates that the grid should activate and enter edit mode when the cursor/focus enters the grid. If Excel Navigation is enabled this also determines if edit mode is maintained as the cells are navigated."), _
        System.ComponentModel.Bindable(True), _
        System.ComponentModel.DefaultValue(False)> _
        Public Property EditModeOnEnter() As Boolean
            Get
                Return mfEditModeOnEnter
            End Get
            Set(ByVal Value As Boolean)
                mfEditModeOnEnter = Value
                OnEditModeOnEnterChanged()
            End Set
        End Property
        Protected Sub OnExcelArrowNavigationChanged()
            RaiseEvent ExcelArrowNavigationChanged(Me, New System.EventArgs)
        End Sub
        Protected Sub OnEditModeOnEnterChanged()
            RaiseEvent EditModeOnEnterChanged(Me, New System.EventArgs)
        End Sub
        Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
            ' Arrow handling applies only with no Shift, Ctrl or Alt held, an active cell present
            ' and that cell's dropdown closed. In every other case, including Shift+Up or an open
            ' list, the key goes to the base grid unchanged.
            If mfExcelArrowNavigation AndAlso e.Modifiers = 0 AndAlso ActiveCell IsNot Nothing AndAlso (ActiveCell.DroppedDown = False) Then
                Select Case e.KeyValue
                    Case (Keys.Up)
                        ' Edit mode is left before each move and re-entered only when
                        ' EditModeOnEnter is set. With that switch off, the user lands on the new
                        ' cell without an open editor.
                        PerformAction(UltraGridAction.ExitEditMode)
                        PerformAction(UltraGridAction.AboveCell)
                        ' Handled is set between the move and the optional re-entry of edit mode.
                        ' The base OnKeyDown call at the end then receives the event already
                        ' marked handled.
                        e.Handled = True
                        If mfEditModeOnEnter Then PerformAction(UltraGridAction.EnterEditMode)
                    Case (Keys.Down)
                        PerformAction(UltraGridAction.ExitEditMode)
                        PerformAction(UltraGridAction.BelowCell)
                        e.Handled = True
                        If mfEditModeOnEnter Then PerformAction(UltraGridAction.EnterEditMode)
                    Case (Keys.Right)
                        PerformAction(UltraGridAction.ExitEditMode)
                        ' Right and Left use the tab-order actions rather than neighbouring-cell
                        ' actions, so horizontal movement follows the same path as the Tab key.
                        PerformAction(UltraGridAction.NextCellByTab)
                        e.Handled = True
                        If mfEditModeOnEnter Then PerformAction(UltraGridAction.EnterEditMode)
                    Case (Keys.Left)
                        PerformAction(UltraGridAction.ExitEditMode)
                        PerformAction(UltraGridAction.PrevCellByTab)
                        e.Handled = True
                        If mfEditModeOnEnter Then PerformAction(UltraGridAction.EnterEditMode)
                    Case Else
                        ' Go on...
                End Select
            End If

            ' This runs for every key, including the arrows handled above.
            MyBase.OnKeyDown(e)
        End Sub
        Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
            MyBase.OnEnter(e)
            ' The base OnEnter runs first. After that, this logic only fills in what is missing:
            ' an existing active row or active cell is kept. If an active cell already exists,
            ' edit mode is not entered here.
            If mfEditModeOnEnter Then
                'put the focus into the grid
                If ActiveRow Is Nothing Then
                    ' With no active row, the template add-row is preferred when the grid shows
                    ' one. Otherwise the first row is taken, so focusing an empty grid with an
                    ' add-row starts a new entry.
                    If Rows.TemplateAddRow Is Nothing Then
                        ActiveRow = GetRow(ChildRow.First)
                    Else
                        ActiveRow = Rows.TemplateAddRow
                    End If
                End If
                'put the focus into an editor in the grid
                If Not ActiveRow Is Nothing Then
                    If ActiveCell Is Nothing Then
                        ' The cell at index 1 of the row is chosen, not index 0.
                        ActiveCell = ActiveRow.Cells(1)
                        PerformAction(UltraGridAction.EnterEditMode)
                    End If
                End If
            End If
        End Sub

        Public Event RequiredFieldChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Event RequiredFieldTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Event Validate As FormValidator.ValidateEventHandler Implements FormValidator.Validate

#Region " VALIDATION DEFINITIONS "
        ''' <summary>
        ''' Both values go through their property setters. As a result, RequiredFieldChanged and
        ''' RequiredFieldTextChanged each fire once during construction.
        ''' </summary>
        Public Sub New()
            RequiredField = False
            RequiredFieldText = "Required Field"
        End Sub


        <System.ComponentModel.Description("Determines if the field is blank. For a grid this is defined as having at least one row."), _
        System.ComponentModel.Bindable(False), System.ComponentModel.Category("Data"), _
        System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property IsEmpty() As Boolean Implements FormValidator.IsEmpty
            Get
                ' The grid counts as empty only when its top-level Rows collection has no rows. A
                ' single row makes a required grid valid as far as this check goes.
                Return Rows.Count = 0
            End Get

        End Property
        <System.ComponentModel.Description("Used to determine if this is a Required Field when calling ValidateRequired of the GarnoDor Form."), _
        System.ComponentModel.Category("Behavior"), System.ComponentModel.Bindable(True), _
        System.ComponentModel.DefaultValue(False)> _
        Public Property RequiredField() As Boolean Implements FormValidator.RequiredField
            Get
                Return mfRequiredField
            End Get
            Set(ByVal Value As Boolean)
                mfRequiredField = Value
                OnRequiredFieldChanged()
            End Set

        End Property
        Private mfRequiredField As Boolean
        <System.ComponentModel.Description("Text displayed when the Required Fields are validated and this field IsEmpty."), _
        System.ComponentModel.Category("Behavior"), System.ComponentModel.Bindable(True), _
        System.ComponentModel.DefaultValue("Required Field")> _
        Public Property RequiredFieldText() As String Implements FormValidator.RequiredFieldText
            Get
                Return msRequiredFieldText
            End Get
            Set(ByVal Value As String)
                ' Nothing, "" or whitespace such as "   " falls back to "Required Field", so the
                ' getter never returns a blank message once the constructor has run. Any other
                ' value is stored as given, without trimming.
                If Value Is Nothing OrElse Value.Trim.Length = 0 Then Value = "Required Field"
                msRequiredFieldText = Value
                OnRequiredFieldTextChanged()
            End Set
        End Property
        Private msRequiredFieldText As String

        Private moErrorProvider As System.Windows.Forms.ErrorProvider
        <System.ComponentModel.Description("The Error Provider used during the Required Field and Control related validation during the Validate event or ReValidate method."), _
        System.ComponentModel.Browsable(False), _
        System.ComponentModel.Bindable(False)> _
        Public Property ErrorProvider() As System.Windows.Forms.ErrorProvider Implements FormValidator.ErrorProvider
            Get
                ' The provider is resolved on first read and cached. It is taken from the parent
                ' via GetParentErrorProvider, or a private one is created when none is found.
                ' Assigning Nothing through the setter forces a new lookup on the next read.
                If moErrorProvider Is Nothing Then moErrorProvider = MTCUtil.StandardUtil.GetParentErrorProvider(Me)
                If moErrorProvider Is Nothing Then moErrorProvider = New System.Windows.Forms.ErrorProvider
                Return moErrorProvider
            End Get
            Set(ByVal value As System.Windows.Forms.ErrorProvider)
                moErrorProvider = value
            End Set

        End Property
        Public Function ReValidate() As Boolean Implements FormValidator.ReValidate
            ' The public overload validates at the ControlRefresh stage.
            Return ReValidate(FormValidationStage.ControlRefresh)
        End Function


        Friend Function ReValidate(ByVal Stage As FormValidationStage) As Boolean Implements FormValidator.ReValidate
            ' The event args carry the stage and the resolved provider. OnValidate and the
            ' Validate handlers decide e.Valid, which is returned to the caller.
            Dim e As New FormValidationEventArgs(Me, Stage, Me.ErrorProvider)
            Me.OnValidate(e)
            Return e.Valid
        End Function
        Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
            MyBase.OnValidating(e)
            ' Validation runs only if the base handlers did not cancel. Its result is discarded
            ' and e.Cancel is never set, so this check never keeps focus in the grid.
            If e.Cancel = False Then
                ReValidate(FormValidationStage.LeavingControl)
            End If

        End Sub

        Protected Overridable Sub OnRequiredFieldChanged()
            RaiseEvent RequiredFieldChanged(Me, New System.EventArgs)
        End Sub

        Protected Overridable Sub OnRequiredFieldTextChanged()
            RaiseEvent RequiredFieldTextChanged(Me, New System.EventArgs)
        End Sub

        Protected Overridable Sub OnValidate(ByVal e As FormValidationEventArgs)
            ' A required grid with no rows gets its error only at the FormValidating stage, and
            ' Validate handlers are skipped for it. For example, tabbing away (LeavingControl)
            ' from a required, empty grid shows nothing.
            If Me.RequiredField AndAlso Me.IsEmpty Then
                If e.Stage = FormValidationStage.FormValidating Then
                    e.SetError(RequiredFieldText)
                End If
            Else
                RaiseEvent Validate(Me, e)
            End If

            ' When the outcome is valid, any error previously shown against the grid is cleared,
            ' whichever branch ran.
            If e.Valid Then e.ErrorProvider.SetError(Me, String.Empty)
        End Sub
#End Region
    End Class
End Namespace
