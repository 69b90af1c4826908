' Provides a check editor for the GarnoDor form validation scheme, mapping a three-state box's
' indeterminate state to DBNull in its Value. Leaving the control raises Validating, which calls
' ReValidate with the LeavingControl stage. ReValidate builds a FormValidationEventArgs and runs
' OnValidate. There a required box that is still indeterminate gets RequiredFieldText as its
' error; otherwise the Validate event runs for custom checks. A valid result clears this control's
' message on the error provider, which is looked up lazily and cached.
Option Strict On
Imports System.Windows.Forms

Namespace GarnoDor.Controls

    Public Class CheckBox
        Inherits Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Implements FormValidator

        Public Event RequiredFieldChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Event RequiredFieldTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Public Sub New()
            ' These go through the property setters, so the changed events are already raised
            ' during construction.
            RequiredField = False
            RequiredFieldText = "Required Field"
        End Sub

        ''' <summary>
        ''' Shadows hides the base Value, so code holding the control as UltraCheckEditor still
        ''' reaches the base property, not this mapping.
        ''' </summary>
        Public Shadows Property Value() As Object
            Get
                ' Returns DBNull only for a three-state box that is indeterminate; every other
                ' case yields the Boolean from Checked.
                If MyBase.ThreeState AndAlso MyBase.CheckState = System.Windows.Forms.CheckState.Indeterminate Then
                    Return System.DBNull.Value
                Else
                    Return MyBase.Checked
                End If
            End Get
            Set(ByVal value As Object)
                ' A two-state box cannot show "no value", so DBNull clears it to unchecked
                ' instead.
                If value Is System.DBNull.Value Then
                    If MyBase.ThreeState Then
                        MyBase.CheckState = System.Windows.Forms.CheckState.Indeterminate
                        Return
                    End If
                    MyBase.CheckState = System.Windows.Forms.CheckState.Unchecked
                    Return
                End If
                ' CBool turns Nothing into False; a value it cannot convert throws
                ' InvalidCastException.
                MyBase.Checked = CBool(value)
            End Set
        End Property

        <System.ComponentModel.Description("Determines if the field is blank. This is used for turning Empty to Null."), _
         System.ComponentModel.Bindable(False), _
         System.ComponentModel.Category("Data"), _
         System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property IsEmpty() As Boolean Implements FormValidator.IsEmpty
            Get
                ' Only the indeterminate state counts as empty, so an unchecked box always meets
                ' RequiredField.
                Return (Me.CheckState = System.Windows.Forms.CheckState.Indeterminate)
            End Get
        End Property

#Region " Required Field "
        Private mfRequiredField As Boolean
        <System.ComponentModel.Description("Used to determine if this is a Required Field when calling ValidateRequired of the GarnoDor Form."), _
         System.ComponentModel.Category("Behavior"), _
         System.ComponentModel.Bindable(True), _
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

        Private msRequiredFieldText As String
        <System.ComponentModel.Description("Text displayed when the Required Fields are validated and this field IsEmpty."), _
         System.ComponentModel.Category("Behavior"), _
         System.ComponentModel.Bindable(True), _
         System.ComponentModel.DefaultValue("Required Field")> _
        Public Property RequiredFieldText() As String Implements FormValidator.RequiredFieldText
            Get
                Return msRequiredFieldText
            End Get
            Set(ByVal Value As String)
                ' Blank or whitespace text falls back to the default, so the required-field
                ' message is never empty.
                If Value Is Nothing OrElse Value.Trim.Length = 0 Then
                    Value = "Required Field"
                End If
                msRequiredFieldText = Value
                OnRequiredFieldTextChanged()
            End Set
        End Property
#End Region

#Region " IsValid - Error Provider "

        Private moErrorProvider As System.Windows.Forms.ErrorProvider
        <System.ComponentModel.Browsable(False), _
         System.ComponentModel.Bindable(False), _
         System.ComponentModel.Description("The Error Provider used during the Required Field and Control related validation during the Validate event or ReValidate method.")> _
        Public Property ErrorProvider() As System.Windows.Forms.ErrorProvider Implements FormValidator.ErrorProvider
            Get
                ' The parent's provider is tried first. Whatever is found, including the new
                ' fallback, is cached, so later calls never search the parent again.
                If moErrorProvider Is Nothing Then
                    moErrorProvider = MinuteTraq.MTCUtil.StandardUtil.GetParentErrorProvider(Me)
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
            ' The public entry point validates with the ControlRefresh stage.
            Return ReValidate(FormValidationStage.ControlRefresh)
        End Function

        Friend Function ReValidate(ByVal Stage As FormValidationStage) As Boolean
            ' OnValidate and any Validate subscribers may mark these arguments invalid; their
            ' Valid value is what ReValidate returns.
            Dim oValidateEventArgs As New FormValidationEventArgs(Me, Stage, Me.ErrorProvider)

            OnValidate(oValidateEventArgs)

            Return oValidateEventArgs.Valid
        End Function

        ''' <summary>
        ''' Implements the stage-taking FormValidator.ReValidate privately, forwarding to the Friend
        ''' overload so interface callers can pass a stage.
        ''' </summary>
        Private Function FormValidator_ReValidate(ByVal Stage As FormValidationStage) As Boolean Implements FormValidator.ReValidate
            Return Me.ReValidate(Stage)
        End Function

        Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
            MyBase.OnValidating(e)
            ' Validation is skipped when an earlier handler has already cancelled. The result is
            ' not written to e.Cancel, so focus still leaves an invalid control.
            If Not e.Cancel Then
                Me.ReValidate(FormValidationStage.LeavingControl)
            End If

        End Sub

        Protected Overridable Sub OnRequiredFieldChanged()
            RaiseEvent RequiredFieldChanged(Me, New System.EventArgs)
        End Sub

        Protected Overridable Sub OnRequiredFieldTextChanged()
            RaiseEvent RequiredFieldTextChanged(Me, New System.EventArgs)
        End Sub

        Protected Overridable Sub OnValidate(ByVal e As FormValidationEventArgs)
            ' Custom Validate handlers run only once the required check has passed, so they never
            ' see a required box that is empty.
            If RequiredField AndAlso IsEmpty Then
                e.SetError(RequiredFieldText)
            Else
                RaiseEvent Validate(Me, e)
            End If
            If e.Valid Then
                ' Clearing happens only on success, which removes a message left over from an
                ' earlier failed run.
                e.ErrorProvider.SetError(Me, String.Empty)
            End If
        End Sub

        ''' <summary>
        ''' Shadows hides any base Validate member, so handlers attached through the base type do
        ''' not receive these calls.
        ''' </summary>
        Public Shadows Event Validate As FormValidator.ValidateEventHandler Implements FormValidator.Validate
#End Region

    End Class

End Namespace
