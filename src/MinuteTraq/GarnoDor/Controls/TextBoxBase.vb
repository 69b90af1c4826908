' An UltraTextEditor with three additions: it tabs to the next control when typing fills
' MaxLength, it tracks whether the text changed since it was last assigned, and it takes part in
' form validation through FormValidator. Validation runs when focus leaves the control and
' whenever ReValidate is called with a stage. A required-field check runs first. If that check
' doesn't apply, the Validate event runs instead. Errors are shown through an ErrorProvider, taken
' from a parent when one is found, otherwise from one this control creates and disposes.
Imports Infragistics.Win.UltraWinEditors
Namespace GarnoDor.Controls
	Public Class TextBoxBase
		Inherits Infragistics.Win.UltraWinEditors.UltraTextEditor
		Implements FormValidator

		Public Sub New()
			RequiredField = False
			RequiredFieldText = "Required Field"
		End Sub

#Region " Auto Tab "

		Private mfAutoTab As Boolean
		<ComponentModel.Description("Will automatically Tab to the Next control when the MaxLength has been reached."), _
		 ComponentModel.Category("Behavior"), _
		 ComponentModel.Bindable(True), _
		 ComponentModel.DefaultValue(False)> _
		Public Property AutoTab() As Boolean
			Get
				Return mfAutoTab
			End Get
			Set(ByVal Value As Boolean)
				mfAutoTab = Value
				OnAutoTabChanged()
			End Set
		End Property
		Protected Overridable Sub OnAutoTabChanged()
			RaiseEvent AutoTabChanged(Me, New System.EventArgs)
		End Sub
		Public Event AutoTabChanged(ByVal sender As Object, ByVal e As System.EventArgs)
#End Region

#Region " Has Changes "

		Private mfHasChanges As Boolean

		<ComponentModel.Description("Returns True if the text has been modified by the user. This value is reset whenever the Text property is set."), _
		 ComponentModel.Category("Data"), _
		 ComponentModel.Bindable(False), _
		 ComponentModel.Browsable(False)> _
		Public ReadOnly Property HasChanges() As Boolean
			Get
				Return mfHasChanges
			End Get
		End Property

#End Region

#Region " Overrides "

		Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
			MyBase.OnTextChanged(e)

			' If the View's Background color is set to something, then we need to change it to Window so that we can properly use
			' the Disabled, ReadOnly, and Locked properties to set the correct BackColor.
			If BackColor <> SystemColors.Window Then
				BackColor = SystemColors.Window
			End If

			' If AutoTab is set to True and FormControl is Enabled, not ReadOnly, and this Control has focus then find if the
			' entered text meets the MaxLenth.
			If mfAutoTab AndAlso Enabled AndAlso [ReadOnly] = False Then
				' Tabs only when the length exactly equals MaxLength. With MaxLength 5, typing the
				' fifth character moves focus.
				If Text.Length = MaxLength Then
					' If this control is the control that got the Focus, and we are adding more text then we can tab to the next
					' control.
					Dim foForm As Windows.Forms.Form = FindForm()
					' Requiring this control to be the form's active control keeps text set by
					' code from moving focus while the user is working elsewhere.
					If foForm IsNot Nothing AndAlso foForm.ActiveControl Is Me Then
						foForm.SelectNextControl(Me, True, True, True, True)
					End If
				End If
			End If
		End Sub

		Public Overrides Property BackColor As System.Drawing.Color
			Get
				Return MyBase.BackColor
			End Get
			Set(value As System.Drawing.Color)
				MyBase.BackColor = value
			End Set
		End Property

		Public Overrides Property Text() As String
			Get
				Return MyBase.Text
			End Get
			Set(ByVal Value As String)
				' Setting the base text raises TextChanged, and the handler below sets the flag to
				' True. Clearing it afterwards is what makes an assigned value count as unchanged.
				MyBase.Text = Value
				' Now that we assigned the value passed in we can reset the HasChanges flag.
				mfHasChanges = False
			End Set
		End Property

		Private Sub TextBoxBase_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
			' Runs for every text change, whether made by the user or by code. The Text setter
			' undoes the flag for assigned values.
			mfHasChanges = True
		End Sub
#End Region

#Region " Form Validation "

#Region " Events "

#Region " RequiredFieldChanged "

		Public Event RequiredFieldChanged(ByVal sender As Object, ByVal e As System.EventArgs)
		Public Event RequiredFieldTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

#End Region

		Public Event Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Implements FormValidator.Validate

#End Region
#Region " Properties "

		<ComponentModel.Description("Determines if the field is blank. This is used for turning Empty to Null."), _
		 ComponentModel.Bindable(False), _
		 ComponentModel.Category("Data"), _
		 ComponentModel.Browsable(False)> _
		Public ReadOnly Property IsEmpty() As Boolean Implements FormValidator.IsEmpty
			Get
				' Text made only of spaces counts as empty.
				Return (Text.Trim.Length = 0)
			End Get
		End Property

		Private mfRequiredField As Boolean

		<ComponentModel.Description("Used to determine if this is a Required Field when calling ValidateRequired of the GarnoDor Form."), _
		 ComponentModel.Category("Behavior"), _
		 ComponentModel.Bindable(True), _
		 ComponentModel.DefaultValue(False)> _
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
		<ComponentModel.Description("Text displayed when the Required Fields are validated and this field IsEmpty."), _
		 ComponentModel.Category("Behavior"), _
		 ComponentModel.Bindable(True), _
		 ComponentModel.DefaultValue("Required Field")> _
		Public Property RequiredFieldText() As String Implements FormValidator.RequiredFieldText
			Get
				Return msRequiredFieldText
			End Get
			Set(ByVal Value As String)
				' Nothing or blank text falls back to the default, so the error message is never
				' empty.
				If Value Is Nothing OrElse Value.Trim.Length = 0 Then Value = "Required Field"
				msRequiredFieldText = Value
				OnRequiredFieldTextChanged()
			End Set
		End Property

#End Region

#Region " Methods "


		Private moErrorProvider As Windows.Forms.ErrorProvider
		Private moOwnedErrorProvider As Windows.Forms.ErrorProvider
		<ComponentModel.Description("The Error Provider used during the Required Field and Control related validation during the Validate event or ReValidate method."), _
		 ComponentModel.Browsable(False), _
		 ComponentModel.Bindable(False)> _
		Public Property ErrorProvider() As Windows.Forms.ErrorProvider Implements FormValidator.ErrorProvider
			Get
				' The parent's provider is looked up on first use and then cached. Assigning
				' Nothing makes the next read search again.
				If moErrorProvider Is Nothing Then
					moErrorProvider = MTCUtil.StandardUtil.GetParentErrorProvider(Me)
				End If

				If moErrorProvider Is Nothing Then
					' The fallback provider is created once and belongs to this control.
					If moOwnedErrorProvider Is Nothing Then
						moOwnedErrorProvider = New System.Windows.Forms.ErrorProvider
					End If
					moErrorProvider = moOwnedErrorProvider
				End If

				Return moErrorProvider
			End Get
			Set(ByVal Value As Windows.Forms.ErrorProvider)
				moErrorProvider = Value
			End Set
		End Property

		Protected Overrides Sub Dispose(ByVal disposing As Boolean)
			' Only the provider this control created is disposed. A parent's provider, or one that
			' was assigned, belongs to others.
			If disposing AndAlso moOwnedErrorProvider IsNot Nothing Then
				moOwnedErrorProvider.Dispose()
				moOwnedErrorProvider = Nothing
			End If
			MyBase.Dispose(disposing)
		End Sub

		Public Function ReValidate() As Boolean Implements FormValidator.ReValidate
			' The parameterless overload validates at the ControlRefresh stage.
			Return ReValidate(FormValidationStage.ControlRefresh)
		End Function
		Friend Function ReValidate(ByVal Stage As FormValidationStage) As Boolean Implements FormValidator.ReValidate

			Dim foArgs As New FormValidationEventArgs(Me, Stage, ErrorProvider)
			OnValidate(foArgs)

			' Return if the Validation went OK.
			Return foArgs.Valid

		End Function

		Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
			MyBase.OnValidating(e)
			' Skipped when the base class or a handler already cancelled. The result is not used
			' to cancel, so a failed check never blocks leaving the control.
			If Not e.Cancel Then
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

			' An empty required field sets its error only at the FormValidating stage, and only
			' while enabled and viewable. The Validate event is not raised for such a field at any
			' stage.
			If RequiredField AndAlso IsEmpty Then
				If Enabled AndAlso CanBeViewed AndAlso e.Stage = FormValidationStage.FormValidating Then
					e.SetError(RequiredFieldText)
				End If
			Else
				RaiseEvent Validate(Me, e)
			End If

			' A passing result clears any message left on this control from an earlier failure.
			If e.Valid Then
				e.ErrorProvider.SetError(Me, String.Empty)
			End If
		End Sub
		Protected ReadOnly Property CanBeViewed() As Boolean
			Get
				' Returns True when the control is visible. Otherwise it walks up the parents
				' looking for a hidden tab page, because a control on an unselected tab is hidden
				' only for that reason.
				Dim loParent As Windows.Forms.Control = Me
				If loParent Is Nothing Then
					Return False
				ElseIf loParent.Visible Then
					Return True
				Else
					loParent = loParent.Parent
					While Not loParent Is Nothing
						Dim loTabPage As Windows.Forms.TabPage = TryCast(loParent, Windows.Forms.TabPage)
						If Not loTabPage Is Nothing Then
							If loTabPage.Visible Then
								' Continue
							Else
								' A hidden TabPage counts as viewable because the user can select
								' that tab.
								Return True
							End If
						Else
							Dim loTabControl As Infragistics.Win.UltraWinTabControl.UltraTabPageControl = TryCast(loParent, Infragistics.Win.UltraWinTabControl.UltraTabPageControl)
							If Not loTabControl Is Nothing Then
								If loTabControl.Visible Then
									' Continue
								Else
									' A hidden Infragistics tab page counts only if its Tab itself
									' is visible. A hidden Tab means the page cannot be reached.
									If Not loTabControl.Tab Is Nothing AndAlso loTabControl.Tab.Visible Then
										Return True
									End If
								End If
							End If
						End If

						loParent = loParent.Parent
					End While
					' No hidden tab page was found, so the control is treated as not viewable.
					Return False
				End If
			End Get
		End Property

#End Region

#End Region

	End Class
End Namespace
