' Supplies a base form whose ValidateAll walks every nested child control, asks each FormValidator
' to revalidate at the FormValidating stage, and then brings the first failing control into view
' by selecting the tab pages around it and making it active. Validators report through
' FormValidationEventArgs, whose SetError marks the result invalid and records the message on the
' form's ErrorProvider, which is created on first use. If the failing control's error icon would
' be hidden, the message is shown in a message box; otherwise the configured error sound is
' played. ReadOnly raises ReadOnlyChanged only when its value really changes, and CanSave mirrors
' it.
Option Strict Off
Option Explicit On
Imports M2Common

Namespace GarnoDor.Controls

    ''' <summary>
    ''' Passed to validation handlers. Valid starts True and turns False only through SetError or
    ''' the Valid setter.
    ''' </summary>
    Public Class FormValidationEventArgs
        Inherits EventArgs

        Private moControl As System.Windows.Forms.Control
        Private miStage As FormValidationStage

        Private mfValid As Boolean
        Private moErrorProvider As System.Windows.Forms.ErrorProvider

        Sub New(ByVal Control As System.Windows.Forms.Control, ByVal Stage As FormValidationStage, ByVal Er As System.Windows.Forms.ErrorProvider)
            moControl = Control
            miStage = Stage
            mfValid = True
            moErrorProvider = Er
        End Sub

        Public Property Valid() As Boolean
            Get
                Return mfValid

            End Get
            Set(ByVal Value As Boolean)
                mfValid = Value

            End Set
        End Property

        Public ReadOnly Property Control() As System.Windows.Forms.Control
            Get
                Return moControl

            End Get
        End Property


        Public ReadOnly Property Stage() As FormValidationStage
            Get
                Return miStage

            End Get


        End Property
        Public ReadOnly Property ErrorProvider() As System.Windows.Forms.ErrorProvider
            Get
                Return moErrorProvider
            End Get


        End Property

        ''' <summary>
        ''' Marks the result invalid before attaching ErrorString to Control on the stored
        ''' ErrorProvider, so a handler needs this one call to report a failure.
        ''' </summary>
        Public Sub SetError(ByVal ErrorString As String)
            Valid = False
            Me.ErrorProvider.SetError(Control, ErrorString)
        End Sub
    End Class

    Public Class Form
        Inherits System.Windows.Forms.Form

        Private moErrorProvider As System.Windows.Forms.ErrorProvider
        Private mfReadOnly As Boolean
        Private miErrorSound As ApplicationSound = ApplicationSound.SystemError

        Public Event ReadOnlyChanged(ByVal e As System.EventArgs)

        <System.ComponentModel.Description("Error Provider used by FormValidation controls and events."), System.ComponentModel.Browsable(False)>
        Public Property ErrorProvider() As System.Windows.Forms.ErrorProvider
            Get
                ' Created on first read and bound to this form as its container. Assigning Nothing
                ' through the setter makes the next read build a fresh one.
                If moErrorProvider Is Nothing Then
                    moErrorProvider = New ErrorProvider ' GarnoDor's, which the editors (FragmentEditor) keep
                    moErrorProvider.ContainerControl = Me
                End If

                Return moErrorProvider
            End Get
            Set(ByVal Value As System.Windows.Forms.ErrorProvider)
                moErrorProvider = Value
            End Set


        End Property

        <System.ComponentModel.Description("Sound that is played when and error is detected."), System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(ApplicationSound.SystemError)>
        Public Property ErrorSound() As ApplicationSound
            Get
                Return miErrorSound
            End Get
            Set(ByVal value As ApplicationSound)
                miErrorSound = value
            End Set
        End Property

        <System.ComponentModel.Description("Informational Field used for sub-forms to make the form readonly."), System.ComponentModel.Category("Behavior")>
        Public Property [ReadOnly]() As Boolean
            Get
                Return mfReadOnly

            End Get
            Set(ByVal Value As Boolean)
                ' Assigning the current value is ignored, so ReadOnlyChanged fires once per real
                ' change.
                If Value <> mfReadOnly Then
                    mfReadOnly = Value

                    RaiseEvent ReadOnlyChanged(New System.EventArgs)

                End If
            End Set
        End Property

        <System.ComponentModel.Description("The opposite of ReadOnly property."), System.ComponentModel.Category("Behavior"), System.ComponentModel.Browsable(False)>
        Public ReadOnly Property CanSave() As Boolean
            Get
                Return Not mfReadOnly
            End Get
        End Property

        ''' <summary>
        ''' Returns True when no validator failed. When parentControl is given, only that control's
        ''' descendants are checked; otherwise the whole form is checked.
        ''' </summary>
        Public Overridable Overloads Function ValidateAll(Optional playSound As Boolean = True, Optional parentControl As Control = Nothing) As Boolean

            Dim controlStack As New Stack
            Dim nextControl, nextControl2 As System.Windows.Forms.Control

            Dim isError As Boolean
            Dim oControl As Control = Nothing

            ' An explicit stack replaces recursion. Only controls that have children are pushed,
            ' so each container is popped once and its direct children are checked in the inner
            ' loop.
            controlStack.Push(If(parentControl Is Nothing, Me, parentControl))

            Do While controlStack.Count > 0
                nextControl = DirectCast(controlStack.Pop, System.Windows.Forms.Control)

                For Each nextControl2 In nextControl.Controls

                    ' An exception from a validator is swallowed and leaves isError unchanged, so
                    ' that control does not fail the form.
                    Try
                        Dim oFV As FormValidator = TryCast(nextControl2, FormValidator)

                        If oFV IsNot Nothing Then
                            ' Or does not short-circuit, so every validator is revalidated and
                            ' shows its own error even after an earlier failure. Once isError is
                            ' set, it stays True.
                            isError = isError Or Not oFV.ReValidate(FormValidationStage.FormValidating)
                            ' Keeps the first failing control in traversal order as the one to
                            ' bring into view and focus.
                            If isError AndAlso oControl Is Nothing Then oControl = nextControl2
                        End If
                    Catch
                    End Try

                    If nextControl2.Controls.Count > 0 Then controlStack.Push(nextControl2)
                Next
            Loop
            If oControl IsNot Nothing Then

                'Select the proper tab.
                Dim oTabPage As TabPage = TabPage.GetTabPageOfComponent(oControl)

                ' Nested tab pages are selected from the innermost outward. Each pass selects the
                ' page in its TabControl, then looks for the page that holds that TabControl,
                ' until none remains.
                Do While Not oTabPage Is Nothing
                    Dim oTabControl As TabControl = DirectCast(oTabPage.Parent, TabControl)
                    oTabControl.SelectedTab = oTabPage
                    oTabPage = TabPage.GetTabPageOfComponent(oTabControl)
                Loop

                ' Infragistics tab pages in the parent chain are not TabPage instances, so they
                ' are selected here by walking every ancestor.
                nextControl = oControl.Parent
                Do While Not nextControl Is Nothing
                    If TypeOf nextControl Is Infragistics.Win.UltraWinTabControl.UltraTabPageControl Then
                        DirectCast(nextControl, Infragistics.Win.UltraWinTabControl.UltraTabPageControl).Tab.Selected = True
                    End If

                    nextControl = nextControl.Parent
                Loop

                'Make sure the active control on the form is this control.
                Me.ActiveControl = oControl

                'Make sure that the error icon is visible on the screen.
                If Not IsErrorVisible(oControl) Then
                    ' A hidden icon would give the user no cue, so the error text is shown in a
                    ' message box instead and no sound is played.
                    MsgBox(Me.ErrorProvider.GetError(oControl), MsgBoxStyle.Information, "Error or Invalid Field")
                ElseIf playSound AndAlso ErrorSound <> ApplicationSound.SystemErrorInvisible Then
                    MTCUtil.PlaySound(ErrorSound)
                End If

            End If
            Return Not isError
        End Function

        ''' <summary>
        ''' Treats the error as visible only when the control and every ancestor are Visible and the
        ''' icon's estimated position lies within the parent's width.
        ''' </summary>
        Private Function IsErrorVisible(ByVal oControl As Control) As Boolean
            'Any point in the parent chain of the control that is not visible
            'means the error won't be displayed.
            Dim iDisplayPoint As Integer

            Dim nextControl As Control = oControl
            Do While nextControl IsNot Nothing
                If Not nextControl.Visible Then
                    Return False
                End If
                nextControl = nextControl.Parent

            Loop

            'Any significant part of the error icon could be shown on the parent control.
            Select Case ErrorProvider.GetIconAlignment(oControl)

                Case ErrorIconAlignment.TopLeft, ErrorIconAlignment.MiddleLeft, ErrorIconAlignment.BottomLeft
                    ' For example, Left 5 and padding 0 give 5 - 0 - 8 = -3, which is not above 0,
                    ' so the icon counts as hidden.
                    iDisplayPoint = oControl.Left - ErrorProvider.GetIconPadding(oControl) - 8
                    Return iDisplayPoint > 0

                Case ErrorIconAlignment.TopRight, ErrorIconAlignment.MiddleRight, ErrorIconAlignment.BottomRight
                    ' For example, Left 100, Width 200 and padding 2 give 310. With a parent 300
                    ' wide, the result is False.
                    iDisplayPoint = oControl.Left + oControl.Width + ErrorProvider.GetIconPadding(oControl) + 8
                    Return iDisplayPoint < oControl.Parent.Width

                ' Other alignments are assumed to be visible.
                Case Else
                    Return True
            End Select

        End Function

    End Class
End Namespace
