' Provides a transparent label that, by default, moves focus to the next control in its parent's
' tab order when clicked, so clicking a caption takes the user into the field after it.
' FocusNextOnClick switches this off, and FocuxtNextOnClickChanged is raised whenever that
' property is set.
Namespace GarnoDor.Controls
    Public Class Label
        Inherits Infragistics.Win.Misc.UltraLabel
        Private mfFocusNextOnClick As Boolean
        Public Event FocuxtNextOnClickChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Sub New()
            BackColor = Color.Transparent
            ' Set through the property, so the change event fires once during construction.
            FocusNextOnClick = True

        End Sub
        <System.ComponentModel.Description("Sets focus on the next control if it can when the label is clicked."), _
        System.ComponentModel.Category("Behavior"), _
        System.ComponentModel.Bindable(True), _
        System.ComponentModel.DefaultValue(True)> _
        Public Property FocusNextOnClick() As Boolean
            Get
                Return mfFocusNextOnClick
            End Get
            Set(ByVal Value As Boolean)
                mfFocusNextOnClick = Value
                OnFocusNextOnClickChanged()
            End Set
        End Property
        Protected Sub OnFocusNextOnClickChanged()
            RaiseEvent FocuxtNextOnClickChanged(Me, New System.EventArgs)
        End Sub
        Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
            MyBase.OnClick(e)
            If FocusNextOnClick Then
                ' The base click handlers run first. GetNextControl is then searched forward from
                ' this label within the parent. Focus is requested without checking whether the
                ' control accepted it.
                Dim oControl As System.Windows.Forms.Control = Parent.GetNextControl(Me, True)
                If oControl Is Nothing Then
                    'do nothing
                Else
                    'try to set focus to this next control.
                    oControl.Focus()
                End If
            End If

        End Sub
    End Class
End Namespace
