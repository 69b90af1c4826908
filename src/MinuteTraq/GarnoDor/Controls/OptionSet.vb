Imports System.ComponentModel

Namespace GarnoDor.Controls
	''' -----------------------------------------------------------------------------
	''' Project	 : OptionSet
	''' Class	 : OptionSet
	''' 
	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Represents the GarnoDor OptionSet Control.
	''' </summary>
	''' -----------------------------------------------------------------------------
	Public Class OptionSet
		Inherits Infragistics.Win.UltraWinEditors.UltraOptionSet
		Implements FormValidator

		Public Event RequiredFieldChanged(ByVal sender As Object, ByVal e As EventArgs)
		Public Event RequiredFieldTextChanged(ByVal sender As Object, ByVal e As EventArgs)

		Public Event Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) _
			Implements FormValidator.Validate

		Private mfRequiredField As Boolean
		Private msRequiredFieldText As String

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Creates a new OptionSet instance.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Sub New()
			Me.RequiredField = False
			Me.RequiredFieldText = "Required Field"
		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Determines if the field is blank. This is used for turning Empty to Null.
		''' </summary>
		''' -----------------------------------------------------------------------------
		<Bindable(False), Category("Data"), Browsable(False), Description("Determines if the field is blank. This is used for turning Empty to Null.")> _
		Public ReadOnly Property IsEmpty() As Boolean Implements FormValidator.IsEmpty
			Get
				' Only having no checked item counts as empty, which is when CheckedIndex is -1.
				Return MyBase.CheckedIndex < 0
			End Get
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Used to determine if this is a Required Field when calling ValidateRequired of the GarnoDor Form.
		''' </summary>
		''' -----------------------------------------------------------------------------
		<Bindable(True), DefaultValue(False), Category("Behavior"), Description("Used to determine if this is a Required Field when calling ValidateRequired of the GarnoDor Form.")> _
		Public Property RequiredField() As Boolean Implements FormValidator.RequiredField
			Get
				Return Me.mfRequiredField
			End Get
			Set(ByVal Value As Boolean)
				Me.mfRequiredField = Value
				Me.OnRequiredFieldChanged()
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Text displayed when the Required Fields are validated and this field IsEmpty.
		''' </summary>
		''' -----------------------------------------------------------------------------
		<Bindable(True), DefaultValue("Required Field"), Category("Behavior"), Description("Text displayed when the Required Fields are validated and this field IsEmpty.")> _
		Public Property RequiredFieldText() As String Implements FormValidator.RequiredFieldText
			Get
				Return Me.msRequiredFieldText
			End Get
			Set(ByVal Value As String)
				' A blank message falls back to the default because ErrorProvider.SetError with
				' empty text clears the error instead of showing it.
				If Value Is Nothing OrElse Value.Trim.Length = 0 Then Value = "Required Field"
				Me.msRequiredFieldText = Value
				Me.OnRequiredFieldTextChanged()
			End Set
		End Property

		Private moErrorProvider As System.Windows.Forms.ErrorProvider

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' The Error Provider used during the Required Field and Control related validation during the Validate event or ReValidate method.
		''' </summary>
		''' -----------------------------------------------------------------------------
		<Browsable(False), Bindable(False), Description("The Error Provider used during the Required Field and Control related validation during the Validate event or ReValidate method.")> _
		Public Property ErrorProvider() As System.Windows.Forms.ErrorProvider Implements FormValidator.ErrorProvider
			Get
				' The provider is looked up on first read: the parent's provider through
				' GetParentErrorProvider, otherwise a new standalone one. Either is kept in the
				' field, so later reads return the same instance.
				If moErrorProvider Is Nothing Then moErrorProvider = MinuteTraq.MTCUtil.StandardUtil.GetParentErrorProvider(Me)

				If moErrorProvider Is Nothing Then moErrorProvider = New ErrorProvider

				Return moErrorProvider
			End Get
			Set(ByVal Value As System.Windows.Forms.ErrorProvider)
				moErrorProvider = Value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Forces the GarnoDor Form to Validate the Required Fields and call OnValidate to Validate the Control.
		''' </summary>
		''' <returns>True if the Field is Validated Successfully, False otherwise.</returns>
		''' -----------------------------------------------------------------------------
		Public Function ReValidate() As Boolean Implements FormValidator.ReValidate
			' The public overload validates at the ControlRefresh stage.
			Return ReValidate(FormValidationStage.ControlRefresh)
		End Function

		Friend Function ReValidate(ByVal Stage As FormValidationStage) As Boolean Implements FormValidator.ReValidate
			' The result is whatever OnValidate and the Validate handlers leave in e.Valid.
			Dim e As New FormValidationEventArgs(Me, Stage, Me.ErrorProvider)
			OnValidate(e)
			Return e.Valid
		End Function

		Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
			MyBase.OnValidating(e)
			' This runs only when base validation did not cancel. The result is discarded, so a
			' failed check never cancels leaving the control or holds focus.
			If Not e.Cancel Then Me.ReValidate(FormValidationStage.LeavingControl)
		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Occurs when the <see cref="RequiredField"/> property has changed.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Protected Overridable Sub OnRequiredFieldChanged()
			RaiseEvent RequiredFieldChanged(Me, New EventArgs)
		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Occurs when the <see cref="RequiredFieldText"/> property has changed.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Protected Overridable Sub OnRequiredFieldTextChanged()
			RaiseEvent RequiredFieldTextChanged(Me, New EventArgs)
		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Occurs Validate is called Required Field is captured here, then the Extended TextBox calls the Extension TextBox Validate Event.
		''' </summary>
		''' <param name="e">Interesting event.</param>
		''' -----------------------------------------------------------------------------
		Protected Overridable Sub OnValidate(ByVal e As FormValidationEventArgs)
			' An empty required field is flagged only at the FormValidating stage and left
			' unflagged at other stages. The Validate event is never raised for it, so handlers
			' only see filled or optional fields.
			If Me.RequiredField AndAlso Me.IsEmpty Then
				' The field is a Required Field and it is Empty.
				If e.Stage = FormValidationStage.FormValidating Then e.SetError(Me.RequiredFieldText)
			Else
				RaiseEvent Validate(Me, e)
			End If

			' A valid outcome clears any error this control showed earlier on the provider.
			If e.Valid Then e.ErrorProvider.SetError(Me, String.Empty)
		End Sub

	End Class

End Namespace
