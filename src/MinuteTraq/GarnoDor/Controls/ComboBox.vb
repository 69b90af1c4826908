' Wraps the Infragistics UltraCombo as a drop-down picker that plugs into the GarnoDor form
' validation through FormValidator. The constructor sets the behavior defaults and a borderless,
' auto-fitting drop-down layout. When the user leaves the control, OnValidating checks LimitToList
' and raises NotInList. If the leave is not cancelled, it records the accepted value and calls
' ReValidate at the LeavingControl stage. ReValidate builds a FormValidationEventArgs and runs
' OnValidate, which checks the required-field and list rules before raising Validate for any other
' checks. IsEmpty and SelectedValue share the EmptyToNull and TreatZeroIndexAsEmpty settings, so
' blank text and the zero row give the same null result.
Option Compare Text
Imports M2Common
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports System.Drawing
Imports MinuteTraq.GarnoDor.Forms

Namespace GarnoDor.Controls
''' <summary>
''' Combo Box - Used to Display Data in a Drop down form and select an item from the drop down.
''' </summary>
Public Class ComboBox
    Inherits UltraCombo
    Implements FormValidator
    ''' <summary>
    ''' Raised When the Auto Complete field behavior is changed.
    ''' </summary>
    Public Event AutoCompleteChanged(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Raised When the Empty To Null value is changed.
    ''' </summary>
    Public Event EmptyToNullChanged(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Raised When the Treat Zero as Empty value is changed.
    ''' </summary>
    Public Event TreatZeroIndexAsEmptyChanged(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Raised When the Limit To List value is changed.
    ''' </summary>
    Public Event LimitToListChanged(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Raised When the Text field is not a selected item in the list.
    ''' </summary>
    Public Event NotInList(ByVal sender As Object, ByVal e As CancelEventArgs)
    ''' <summary>
    ''' Raised When the Not In List message is changed.
    ''' </summary>
    Public Event NotInListMessageChanged(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Raised When the Hidden resolved as Not In List property is changed.
    ''' </summary>
    Public Event TreatHiddenAsNotInListChanged(ByVal sender As Object, ByVal e As EventArgs)

    Public Sub New()
        ' These assignments go through the property setters, so each one raises its Changed event
        ' during construction, before any handler outside the class can be attached.
        EmptyToNull = True
        TreatZeroIndexAsEmpty = False
        LimitToList = True
        NotInListMessage = "[Text] is not in the list."
        TreatHiddenAsNotInList = True
        RequiredField = False
        RequiredFieldText = "Required Field"

        'Setup Standard MinuteTraq Properties
        ' Setup the dropdown list with a variable width
        Me.DropDownWidth = 0
        ' Columns are resized to fit the drop-down instead of adding a horizontal scroll bar.
        Me.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        ' The list can scroll until the last item is at the top, and it scrolls while the thumb is
        ' dragged.
        Me.DisplayLayout.ScrollBounds = ScrollBounds.ScrollToLastItem
        Me.DisplayLayout.ScrollStyle = ScrollStyle.Immediate

        ' Remove the borders from the individual cells to simplify appearance
        Me.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None

        ' Remove extra padding space within the cells
        Me.DisplayLayout.Override.CellPadding = 0

    End Sub
#Region " Properties "

#Region " Behavior "
    Private mfEmptyToNull As Boolean
    <Description("Convert Empty Text value to Null."), Category("Behavior"), DefaultValue(True)> _
    Public Property EmptyToNull() As Boolean
        Get
            Return mfEmptyToNull
        End Get
        Set(ByVal value As Boolean)
            mfEmptyToNull = value
            OnEmptyToNullChanged()
        End Set
    End Property
    Protected Sub OnAutoCompleteChanged()
        RaiseEvent AutoCompleteChanged(Me, New EventArgs)
    End Sub
    Protected Sub OnEmptyToNullChanged()
        RaiseEvent EmptyToNullChanged(Me, New EventArgs)
    End Sub

    Private mfTreatZeroIndexAsEmpty As Boolean
    <Description("Determines if the Zero Index should be treated as if it were empty. This would effect required field validation and Null conversion in SelectedValue."), Category("Behavior"), DefaultValue(False)> _
    Public Property TreatZeroIndexAsEmpty() As Boolean
        Get
            Return mfTreatZeroIndexAsEmpty
        End Get
        Set(ByVal value As Boolean)
            mfTreatZeroIndexAsEmpty = value
            OnTreatZeroIndexAsEmptyChanged()
        End Set
    End Property
    Protected Sub OnTreatZeroIndexAsEmptyChanged()
        RaiseEvent TreatZeroIndexAsEmptyChanged(Me, New EventArgs)
    End Sub

    Private mfLimitToList As Boolean
    <Description("Prevents the user from entering a value that is not on the list."), Category("Behavior"), DefaultValue(True)> _
    Public Property LimitToList() As Boolean
        Get
            Return mfLimitToList
        End Get
        Set(ByVal value As Boolean)
            mfLimitToList = value
            OnLimitToListChanged()
        End Set
    End Property
    Protected Sub OnLimitToListChanged()
        RaiseEvent LimitToListChanged(Me, New EventArgs)
    End Sub

    Private mfTreatHiddenAsNotInList As Boolean
    <Description("Determines if the Hidden rows will throw the NotInList event."), Category("Behavior"), DefaultValue(True)> _
    Public Property TreatHiddenAsNotInList() As Boolean
        Get
            Return mfTreatHiddenAsNotInList
        End Get
        Set(ByVal value As Boolean)
            mfTreatHiddenAsNotInList = value
            OnTreatHiddenAsNotInListChanged()
        End Set
    End Property
    Protected Sub OnTreatHiddenAsNotInListChanged()
        RaiseEvent TreatHiddenAsNotInListChanged(Me, New EventArgs)
    End Sub

    Private msNotInListMessage As String
    <Description("The error message that is displayed when the NotInList event fires and Cancel and DisplayErrorMessage is True."), Category("Behavior"), DefaultValue("[Text] is not in the list.")> _
    Public Property NotInListMessage() As String
        Get
            Return msNotInListMessage
        End Get
        Set(ByVal value As String)
            msNotInListMessage = value
            OnNotInListMessageChanged()
        End Set
    End Property
    Protected Sub OnNotInListMessageChanged()
        RaiseEvent NotInListMessageChanged(Me, New EventArgs)
    End Sub
#End Region

#Region " Data "
    ''' <summary>
    ''' This property and SelectedValueString read SelectedValue, so they see the same DBNull result
    ''' for blank or zero-row selections.
    ''' </summary>
    <Description("The Selected Value as a Long. Nulls are Converted to Zero."), Category("Data"), Bindable(False), Browsable(False)> _
    Public ReadOnly Property SelectedValueLong() As Long
        Get
            Return CLng(Nz(SelectedValue, 0))
        End Get
    End Property
    <Description("The Selected Value as a String. Nulls are Converted to Empty String."), Category("Data"), Bindable(False), Browsable(False)> _
    Public ReadOnly Property SelectedValueString() As String
        Get
            Return CStr(Ne(SelectedValue, ""))
        End Get
    End Property
    <Description("The Selected Value as an Object. Nulls are maintained."), Category("Data"), Bindable(False), Browsable(False)> _
    Public Property SelectedValue() As Object
        Get
            ' With EmptyToNull on, blank text returns DBNull even when a row is still selected.
            ' With TreatZeroIndexAsEmpty also on, picking the first visible row returns DBNull
            ' too.
            If mfEmptyToNull AndAlso IsEmpty Then
                Return DBNull.Value
            ElseIf SelectedRow Is Nothing Then
                Return DBNull.Value
            Else
                Return Value
            End If
        End Get
        Set(ByVal value As Object)
            ' Nothing and DBNull both clear the selection rather than looking up a row.
            If value Is Nothing OrElse value Is DBNull.Value Then
                SelectedRow = Nothing
            ElseIf IsNumeric(value) AndAlso CStr(CLng(value)) = CStr(value) Then
                Me.Value = CLng(value)
            Else
                Me.Value = value
            End If
        End Set
    End Property
#End Region

#End Region

    ''' <summary>
    ''' Holds the Value accepted at the last validation that was not cancelled. Leaving the control
    ''' again with the same value skips the NotInList check.
    ''' </summary>
    Private moNotInListLastAllowedValue As Object
    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        If LimitToList AndAlso Not IsEmpty Then
            ' Both sides pass through Ne and CStr and are compared as strings. Under Option
            ' Compare Text, values that differ only in letter case count as unchanged and are not
            ' checked again.
            If moNotInListLastAllowedValue Is Nothing OrElse CStr(Ne(Value, "")) <> CStr(Ne(moNotInListLastAllowedValue, "")) Then
                ' A value with no matching row fails the check. With TreatHiddenAsNotInList on, a
                ' selected row that is hidden also fails.
                If SelectedRow Is Nothing OrElse (TreatHiddenAsNotInList AndAlso SelectedRow.HiddenResolved) Then
                    OnNotInList(e)
                End If
            End If
        End If

        ' The base Validating handlers run after NotInList, so they see any Cancel that a
        ' NotInList handler set.
        MyBase.OnValidating(e)

        ' The value is only remembered when the leave is allowed, so a rejected value is checked
        ' again on the next leave.
        If Not e.Cancel Then moNotInListLastAllowedValue = Value

        If Not e.Cancel Then
            ' Stage LeavingControl lets OnValidate show list errors right away but not the
            ' required-field error.
            ReValidate(FormValidationStage.LeavingControl)
        End If
    End Sub
    ''' <summary>
    ''' Handlers cancel the leave by setting e.Cancel.
    ''' </summary>
    Protected Sub OnNotInList(ByVal e As CancelEventArgs)
        RaiseEvent NotInList(Me, e)
        If Not e.Cancel Then
            ' If no handler cancels, the typed text is looked up again. A matching row is selected
            ' so that Value follows the text. Otherwise the selection stays as it was.
            Dim nRow As Infragistics.Win.UltraWinGrid.UltraGridRow = FindRow(Me.Text)
            If nRow IsNot Nothing Then
                SelectedRow = nRow
            End If
        End If
    End Sub

    ''' <summary>
    ''' The lookup goes through the control's IValueList implementation, which returns the index
    ''' through the ByRef argument. Callers should treat any negative result as no match.
    ''' </summary>
    Public Function FindIndex(ByVal TextToFind As String) As Integer
        Dim nIndex As Integer = -1
        DirectCast(Me, Infragistics.Win.IValueList).GetValue(TextToFind, nIndex)
        Return nIndex
    End Function
    ''' <summary>
    ''' Text that is not found gives Nothing, not an exception. A found index is read from Rows.
    ''' </summary>
    Public Function FindRow(ByVal TextToFind As String) As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim nIndex As Integer = FindIndex(TextToFind)
        If nIndex < 0 Then Return Nothing
        Return Rows(nIndex)
    End Function

#Region " Required Field Properties and Events "
    Public Event RequiredFieldChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event RequiredFieldTextChanged(ByVal sender As Object, ByVal e As EventArgs)

    <Description("Determines if the field is blank. This is used for turning Empty to Null."), Bindable(False), Category("Data"), Browsable(False)> _
    Public ReadOnly Property IsEmpty() As Boolean Implements FormValidator.IsEmpty
        Get
            ' Whitespace-only text counts as empty. For example, with TreatZeroIndexAsEmpty on and
            ' a "(none)" row at visible index 0, selecting that row makes IsEmpty True even though
            ' Text is not blank.
            Return Text.Trim.Length = 0 OrElse (mfTreatZeroIndexAsEmpty AndAlso SelectedRow IsNot Nothing AndAlso SelectedRow.VisibleIndex = 0)
        End Get
    End Property

    Private mfRequiredField As Boolean
    <Description("Used to determine if this is a Required Field when calling ValidateRequired of the GarnoDor Form."), Category("Behavior"), Bindable(True), DefaultValue(False)> _
    Public Property RequiredField() As Boolean Implements FormValidator.RequiredField
        Get
            Return mfRequiredField
        End Get
        Set(ByVal value As Boolean)
            mfRequiredField = value
            OnRequiredFieldChanged()
        End Set
    End Property

    Private msRequiredFieldText As String
    <Description("Text displayed when the Required Fields are validated and this field IsEmpty."), Category("Behavior"), Bindable(True), DefaultValue("Required Field")> _
    Public Property RequiredFieldText() As String Implements FormValidator.RequiredFieldText
        Get
            Return msRequiredFieldText
        End Get
        Set(ByVal value As String)
            ' Blank or Nothing input falls back to "Required Field", so the message shown for an
            ' empty required field is never blank.
            If value Is Nothing OrElse value.Trim.Length = 0 Then value = "Required Field"
            msRequiredFieldText = value
            OnRequiredFieldTextChanged()
        End Set
    End Property

    Private moErrorProvider As System.Windows.Forms.ErrorProvider
    <Description("The Error Provider used during the Required Field and Control related validation during the Validate event or ReValidate method."), Browsable(False), Bindable(False)> _
    Public Overloads Property ErrorProvider() As System.Windows.Forms.ErrorProvider Implements FormValidator.ErrorProvider
        Get
            ' The first time it is read, the getter walks up the parent chain to the first
            ' ancestor that casts to the imported Form type and shares its ErrorProvider. Parents
            ' that fail the cast throw, and the empty Catch moves on to the next parent.
            If moErrorProvider Is Nothing Then
                Dim nParent As Control = Parent
                While nParent IsNot Nothing
                    Try
                        moErrorProvider = DirectCast(nParent, Form).ErrorProvider
                        Exit While
                    Catch
                    End Try
                    nParent = nParent.Parent
                End While
            End If
            ' With no such form, for example when the control has no parent yet, a private
            ' ErrorProvider is created and cached. A form found later is not picked up unless the
            ' property is set.
            If moErrorProvider Is Nothing Then moErrorProvider = New System.Windows.Forms.ErrorProvider
            Return moErrorProvider
        End Get
        Set(ByVal value As System.Windows.Forms.ErrorProvider)
            moErrorProvider = value
        End Set
    End Property

    Public Function ReValidate() As Boolean Implements FormValidator.ReValidate
        ' The public overload uses the ControlRefresh stage, so it reports list errors but never
        ' the required-field error.
        Return ReValidate(FormValidationStage.ControlRefresh)
    End Function
    Friend Function ReValidate(ByVal Stage As FormValidationStage) As Boolean Implements FormValidator.ReValidate
        ' The ErrorProvider getter runs here, so the first call resolves and caches the provider.
        Dim ValidateEventArgs As New FormValidationEventArgs(Me, Stage, Me.ErrorProvider)
        OnValidate(ValidateEventArgs)
        Return ValidateEventArgs.Valid
    End Function
    Public Event Validate As FormValidator.ValidateEventHandler Implements FormValidator.Validate
    Protected Overridable Sub OnRequiredFieldChanged()
        RaiseEvent RequiredFieldChanged(Me, New EventArgs)
    End Sub
    Protected Overridable Sub OnRequiredFieldTextChanged()
        RaiseEvent RequiredFieldTextChanged(Me, New EventArgs)
    End Sub
    Protected Overridable Sub OnValidate(ByVal e As FormValidationEventArgs)
        ' A required field that is empty only gets an error during the FormValidating stage while
        ' it is enabled and visible. At other stages nothing is set and Validate is not raised.
        If RequiredField AndAlso IsEmpty Then
            If Not Enabled OrElse Not Visible Then
            ElseIf e.Stage <> FormValidationStage.FormValidating Then
            Else
                e.SetError(RequiredFieldText)
            End If
        ElseIf LimitToList AndAlso Not IsEmpty Then
            If SelectedRow Is Nothing Then
                ' The [Text] token is replaced with the current text. For example, "[Text] is not
                ' in the list." with text "Blu" becomes "Blu is not in the list." Validate is not
                ' raised in this case.
                e.SetError(NotInListMessage.Replace("[Text]", Text))
            Else
                ' Validate is raised only after the built-in checks pass, so its handlers can add
                ' their own errors.
                RaiseEvent Validate(Me, e)
            End If
        Else
            RaiseEvent Validate(Me, e)
        End If
        ' The control's error is only cleared when validation passes. When it fails, setting and
        ' showing the error is left to e.SetError.
        If e.Valid Then e.ErrorProvider.SetError(Me, String.Empty)
    End Sub

#End Region


    ''' <summary>
    ''' This override only calls the base implementation.
    ''' </summary>
    Protected Overrides Sub OnValueChanged(ByVal e As System.EventArgs)
        MyBase.OnValueChanged(e)
    End Sub

End Class
End Namespace
