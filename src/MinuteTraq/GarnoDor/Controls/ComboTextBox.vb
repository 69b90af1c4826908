' A combo editor that adds list-restricted entry with prefix auto-completion, conversion of blank
' selections to Nothing, and required-field checks through the FormValidator interface. When focus
' leaves, OnValidating first tries to match the typed text to an item. If that fails for a value
' not accepted before, it raises NotInList so a handler can cancel. An uncancelled pass records
' the value as the last allowed one and runs ReValidate at the LeavingControl stage. ReValidate
' routes through OnValidate, which checks required, then list membership, then raises Validate,
' and clears the ErrorProvider entry when the result is valid. Option Compare Text makes the
' file's = and <> string comparisons case-insensitive.
Option Compare Text

Imports Infragistics.Win.UltraWinEditors
Imports System.ComponentModel
Imports MinuteTraq.MTCUtil

Namespace GarnoDor.Controls

Public Class ComboTextBox
	Inherits UltraComboEditor
    Implements FormValidator

    Public Event AutoCompleteChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event EmptyToNullChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event TreatZeroIndexAsEmptyChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event LimitToListChanged(ByVal sender As Object, ByVal e As EventArgs)

    Public Event NotInList(ByVal sender As Object, ByVal e As CancelEventArgs)
    Public Event NotInListMessageChanged(ByVal sender As Object, ByVal e As EventArgs)

    Private mfEmptyToNull As Boolean
    Private mfTreatZeroIndexAsEmpty As Boolean
    Private mfLimitToList As Boolean
    Private msNotInListMessage As String
    ''' <summary>
    ''' Value accepted by the last uncancelled OnValidating pass; a later pass whose value has the
    ''' same string form skips NotInList, so an accepted value is not flagged again.
    ''' </summary>
    Private moNotInListLastAllowedValue As Object

    ''' <summary>
    ''' Defaults go through the property setters, so each matching Changed event is raised once
    ''' here; they agree with the DefaultValue attributes.
    ''' </summary>
    Public Sub New()
        EmptyToNull = True
        TreatZeroIndexAsEmpty = False
        LimitToList = True
        ' "[Text]" is a placeholder that OnValidate replaces with the current Text, e.g. typing
        ' Zed gives "Zed is not in the list.".
        NotInListMessage = "[Text] is not in the list."
        RequiredField = False
        RequiredFieldText = "Required Field"
    End Sub

    <System.ComponentModel.Description("Convert Empty Text value to Null."), _
     System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(True)> _
    Public Property EmptyToNull() As Boolean
        Get
            Return mfEmptyToNull
        End Get
        Set(ByVal Value As Boolean)
            mfEmptyToNull = Value
            OnEmptyToNullChanged()
        End Set
    End Property

    <System.ComponentModel.Description("Determines if the Zero Index should be treated as if it were empty. This would effect required field validation and Null conversion in SelectedValue."), _
     System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(False)> _
    Public Property TreatZeroIndexAsEmpty() As Boolean
        Get
            Return mfTreatZeroIndexAsEmpty
        End Get
        Set(ByVal Value As Boolean)
            mfTreatZeroIndexAsEmpty = Value
            OnTreatZeroIndexAsEmptyChanged()
        End Set
    End Property

    <System.ComponentModel.Description("Prevents the user from entering a value that is not on the list."), _
     System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(True)> _
    Public Property LimitToList() As Boolean
        Get
            Return mfLimitToList
        End Get
        Set(ByVal Value As Boolean)
            mfLimitToList = Value
            OnLimitToListChanged()
        End Set
    End Property

    <System.ComponentModel.Description("The error message that is displayed when the NotInList event fires and Cancel and DisplayErrorMessage is True."), _
     System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue("[Text] is not in the list.")> _
    Public Property NotInListMessage() As String
        Get
            Return msNotInListMessage
        End Get
        Set(ByVal Value As String)
            msNotInListMessage = Value
            OnNotInListMessageChanged()
        End Set
    End Property

    Protected Sub OnAutoCompleteChanged()
        RaiseEvent AutoCompleteChanged(Me, New System.EventArgs)
    End Sub

    Protected Sub OnEmptyToNullChanged()
        RaiseEvent EmptyToNullChanged(Me, New System.EventArgs)
    End Sub

    Protected Sub OnTreatZeroIndexAsEmptyChanged()
        RaiseEvent TreatZeroIndexAsEmptyChanged(Me, New System.EventArgs)
    End Sub

    Protected Sub OnLimitToListChanged()
        RaiseEvent LimitToListChanged(Me, New System.EventArgs)
    End Sub

    Protected Sub OnNotInListMessageChanged()
        RaiseEvent NotInListMessageChanged(Me, New System.EventArgs)
    End Sub

    <System.ComponentModel.Description("The Selected Value as a Long. Nulls are Converted to Zero."), _
     System.ComponentModel.Category("Data"), System.ComponentModel.Bindable(False), System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property SelectedValueLong() As Long
        Get
            'Do Not EmptyToNull'
            If Not IsNumeric(MyBase.Value) AndAlso Not IsEmpty Then
                DoAutoComplete()
            End If

            If IsNumeric(MyBase.Value) Then
                ' Any IsNumeric value, including a numeric string such as "12", is converted to
                ' Long on return; anything else, including Nothing, yields 0.
                Return MyBase.Value
            Else
                Return 0
            End If
        End Get
    End Property

    <System.ComponentModel.Description("The Selected Value as a String. Nulls are Converted to Empty String."), _
     System.ComponentModel.Category("Data"), System.ComponentModel.Bindable(False), System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property SelectedValueString() As String
        Get
            Return M2Common.Util.Ne(SelectedValue, "")
        End Get
    End Property

    Public Property SelectedValue() As Object
        Get
            ' The empty test comes first, so with EmptyToNull a whitespace-only text or, with
            ' TreatZeroIndexAsEmpty, index 0 returns Nothing even though an item is selected; free
            ' text matching no item also returns Nothing.
            If mfEmptyToNull AndAlso IsEmpty Then
                Return Nothing
            ElseIf MyBase.SelectedItem Is Nothing Then
                Return Nothing
            End If

            Return MyBase.Value
        End Get
        Set(ByVal Value As Object)
            ' Nothing and DBNull clear the selection instead of being assigned, so a null database
            ' field leaves no item chosen.
            If Value Is Nothing OrElse (TypeOf Value Is DBNull) Then
                MyBase.SelectedIndex = -1
            Else
                ' Numeric inputs of any type, and numeric strings such as "7", are assigned as
                ' Long.
                If IsNumeric(Value) Then
                    MyBase.Value = CType(Value, Long)
                Else
                    MyBase.Value = Value
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Replaces all items with one per enum member, using the member value as a Byte and the name
    ''' passed through AddSpacesAtCapitals as display text, and forces LimitToList on; every added
    ''' member value must lie in 0 to 255 or the Byte conversion throws OverflowException.
    ''' </summary>
    Public Sub FillFromEnum(Of T As Structure)(ByVal ignoreZeroOrNegative As Boolean, ByVal defaultValue As T)
        Me.LimitToList = True
        Me.Items.Clear()

        ' Holds the default member's value, not a list position; if the default is never added it
        ' stays 0.
        Dim dfltIndex As Byte

        For Each value As Object In System.Enum.GetValues(GetType(T))
            ' With ignoreZeroOrNegative True, only members greater than zero are listed.
            If CType(value, Integer) > 0 OrElse ignoreZeroOrNegative = False Then
                Me.Items.Add(CType(value, Byte), M2Common.Util.AddSpacesAtCapitals(System.Enum.GetName(GetType(T), value)))
                If value.ToString.Equals(defaultValue.ToString) Then
                    dfltIndex = CType(value, Byte)
                End If
            End If
        Next value
        ' Selects the item whose value matches, e.g. a default member with value 3 selects the
        ' item added with data value 3.
        Me.Value = dfltIndex
    End Sub

    Public Event RequiredFieldChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event RequiredFieldTextChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event Validate As FormValidator.ValidateEventHandler Implements FormValidator.Validate

    Private msRequiredFieldText As String


    <System.ComponentModel.Description("Determines if the field is blank. This is used for turning Empty to Null."), _
     System.ComponentModel.Bindable(False), System.ComponentModel.Category("Data"), System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property IsEmpty() As Boolean Implements FormValidator.IsEmpty
        Get
            ' Blank or whitespace-only text counts as empty, and so does index 0 when
            ' TreatZeroIndexAsEmpty is set, which lets a placeholder first item fail required
            ' validation.
            Return M2Common.Util.Ne(Me.Text, "").Trim.Length = 0 OrElse (mfTreatZeroIndexAsEmpty AndAlso Me.SelectedIndex = 0)
        End Get
    End Property

    <System.ComponentModel.Description("Used to determine if this is a Required Field when calling ValidateRequired of the GarnoDor Form."), _
     System.ComponentModel.Category("Behavior"), System.ComponentModel.Bindable(True), System.ComponentModel.DefaultValue(False)> _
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
     System.ComponentModel.Category("Behavior"), System.ComponentModel.Bindable(True), System.ComponentModel.DefaultValue("Required Field")> _
    Public Property RequiredFieldText() As String Implements FormValidator.RequiredFieldText
        Get
            Return msRequiredFieldText
        End Get
        Set(ByVal Value As String)
            ' A blank or Nothing message is replaced by the default, so a required-field error
            ' never shows empty text.
            If Value Is Nothing OrElse Value.Trim.Length = 0 Then
                Value = "Required Field"
            End If
            msRequiredFieldText = Value
            OnRequiredFieldTextChanged()
        End Set
    End Property

    Private moErrorProvider As System.Windows.Forms.ErrorProvider
    <System.ComponentModel.Description("The Error Provider used during the Required Field and Control related validation during the Validate event or ReValidate method."), _
    System.ComponentModel.Browsable(False), System.ComponentModel.Bindable(False)> _
    Public Property ErrorProvider() As System.Windows.Forms.ErrorProvider Implements FormValidator.ErrorProvider
        Get
            ' Resolved lazily and cached: the parent's provider is tried first, and only if none
            ' is found is a new ErrorProvider created and kept for later calls.
            If moErrorProvider Is Nothing Then
                moErrorProvider = StandardUtil.GetParentErrorProvider(Me)
            End If
            If moErrorProvider Is Nothing Then
                moErrorProvider = New ErrorProvider
            End If
            Return moErrorProvider
        End Get
        Set(ByVal Value As System.Windows.Forms.ErrorProvider)
            moErrorProvider = Value
        End Set
    End Property

    Public Function ReValidate() As Boolean Implements FormValidator.ReValidate
        ' ControlRefresh is not FormValidating, so a refresh never sets the required-field error,
        ' though it can still set the not-in-list error.
        Return ReValidate(FormValidationStage.ControlRefresh)
    End Function

    Friend Function ReValidate(ByVal Stage As FormValidationStage) As Boolean
        Dim validArgs As FormValidationEventArgs = New FormValidationEventArgs(Me, Stage, Me.ErrorProvider)
        OnValidate(validArgs)
        Return validArgs.Valid
    End Function

    ''' <summary>
    ''' Private implementation of the staged interface overload, so interface callers reach the
    ''' Friend ReValidate(Stage).
    ''' </summary>
    Private Function ReValidateFromInterface(ByVal Stage As FormValidationStage) As Boolean Implements FormValidator.ReValidate
        Return ReValidate(Stage)
    End Function

#Region "AutoComplete"

    ''' <summary>
    ''' Acts only when no item is selected and text is present. It tries an exact text match first,
    ''' then, when LimitToList is set, a prefix match. It returns False only when the text matches
    ''' no item, and True when it selects an item or has nothing to do.
    ''' </summary>
    Public Function DoAutoComplete() As Boolean
        If Me.SelectedIndex < 0 AndAlso Me.TextLength > 0 Then
            Dim index As Integer = FindStringExact(Me.textValue)
            If index < 0 AndAlso LimitToList Then
                'Do Auto Complete
                index = FindString(Me.textValue)
            End If
            If index < 0 Then
                Return False
            Else
                Me.SelectedIndex = index
            End If
        End If
        Return True
    End Function

    Private ReadOnly Property StringValue() As String
        Get
            ' Maps Nothing to String.Empty so the comparison with the last allowed value in
            ' OnValidating never calls ToString on Nothing.
            If Me.Value Is Nothing Then
                Return String.Empty
            Else
                Return Me.Value.ToString
            End If
        End Get
    End Property

    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)

        Try
            ' Auto-complete runs first so StringValue below reflects any item it just selected.
            Dim matchGood As Boolean = DoAutoComplete()

            Dim defaultValue As String = String.Empty
            If moNotInListLastAllowedValue IsNot Nothing Then
                defaultValue = moNotInListLastAllowedValue.ToString
            End If
            ' NotInList fires only for a non-empty, unmatched entry that differs from the last
            ' accepted value; a handler sets e.Cancel to keep focus, and without one the entry is
            ' allowed through.
            If Me.LimitToList AndAlso IsEmpty = False AndAlso Me.StringValue <> defaultValue Then
                If matchGood = False Then
                    OnNotInList(e)
                End If

            End If
            MyBase.OnValidating(e)
            If e.Cancel = False Then
                ' Recorded only when neither NotInList handlers nor the base class cancelled, so a
                ' rejected entry never becomes the allowed value.
                moNotInListLastAllowedValue = Me.Value
            End If


            If e.Cancel = False Then
                ' The returned result is ignored; at this stage an error can be shown but focus is
                ' not held.
                Me.ReValidate(FormValidationStage.LeavingControl)
            End If
        Catch ex As Exception
            ' Exceptions are reported through ExBox instead of propagating, and e.Cancel keeps
            ' whatever value it had when the exception occurred.
            M2Common.ExUtil.ExBox(ex, "Error validating control " & Me.Name & ":" & ex.Message)
        End Try
    End Sub
#End Region

#Region "NotInList Event"

    Protected Sub OnNotInList(ByVal e As CancelEventArgs)
        RaiseEvent NotInList(Me, e)
    End Sub

#End Region

#Region "OnRequiredFieldChanged"
    Protected Overridable Sub OnRequiredFieldChanged()
        RaiseEvent RequiredFieldChanged(Me, New EventArgs)
    End Sub
#End Region

#Region "OnRequiredFieldTextChanged"
    Protected Overridable Sub OnRequiredFieldTextChanged()
        RaiseEvent RequiredFieldTextChanged(Me, New EventArgs)
    End Sub
#End Region

#Region "OnValidate"

    Protected Overridable Sub OnValidate(ByVal e As FormValidationEventArgs)
        ' The branches are exclusive. A required field that is empty sets its error only when
        ' Enabled, viewable and at the FormValidating stage, and in that case the Validate event
        ' is not raised.
        If Me.RequiredField AndAlso Me.IsEmpty Then
            If Me.Enabled AndAlso Me.CanBeViewed AndAlso e.Stage = FormValidationStage.FormValidating Then
                e.SetError(Me.RequiredFieldText)
            End If
        ElseIf Me.LimitToList AndAlso Me.IsEmpty = False AndAlso DoAutoComplete() = False AndAlso Me.CanBeViewed Then
            e.SetError(Me.NotInListMessage.Replace("[Text]", Me.Text))
        Else
            ' Only when the built-in checks pass do external Validate handlers get to add their
            ' own errors to e.
            RaiseEvent Validate(Me, e)
        End If
        If e.Valid Then
            ' A valid result clears this control's entry on the provider, removing any error shown
            ' by an earlier pass.
            e.ErrorProvider.SetError(Me, String.Empty)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' A visible control counts as viewable. A hidden one counts only if some ancestor is a hidden
    ''' TabPage, or a hidden UltraTabPageControl whose tab is visible, since the user can switch to
    ''' that tab and see it. Otherwise it returns False.
    ''' </summary>
    Protected ReadOnly Property CanBeViewed() As Boolean
        Get
            Dim ctl As Control = Me
            If ctl Is Nothing Then
                Return False
            ElseIf ctl.Visible Then
                Return True
            Else
                ctl = ctl.Parent
                Do While ctl IsNot Nothing
                    If TypeOf ctl Is TabPage Then
                        If Not ctl.Visible Then
                            Return True
                        End If
                    ElseIf TypeOf ctl Is Infragistics.Win.UltraWinTabControl.UltraTabPageControl AndAlso Not ctl.Visible AndAlso CType(ctl, Infragistics.Win.UltraWinTabControl.UltraTabPageControl).Tab.Visible Then
                        Return True
                    End If
                    ctl = ctl.Parent
                Loop
                Return False
            End If
        End Get
    End Property

End Class
End Namespace
