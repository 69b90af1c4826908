' Extends the Windows Forms panel with two opt-in behaviors, both off by default: taking keyboard
' focus when the panel itself is clicked, and keeping an auto-scrolling panel from jumping when a
' child control gains focus. Each behavior reads its flag at event time, so a property change
' takes effect on the next click or focus change.
Option Strict On
Option Explicit On

Namespace GarnoDor.Controls
    Public Class Panel
        Inherits System.Windows.Forms.Panel

        Private mfFocusOnClick As Boolean
        Private mfDisableScrollToControl As Boolean

        <ComponentModel.Description("Will automatically take focus when the panel is clicked."), _
        ComponentModel.Category("Behavior"), _
        ComponentModel.Bindable(True), _
        ComponentModel.DefaultValue(False)> _
        Public Property FocusOnClick() As Boolean
            Get
                Return mfFocusOnClick
            End Get
            Set(ByVal Value As Boolean)
                mfFocusOnClick = Value
                OnFocusOnClickChanged()
            End Set
        End Property

        <ComponentModel.Description("Gets or sets whether or not the panel will scroll to the focused control when autoscroll is enabled."), _
        ComponentModel.Category("Behavior"), _
        ComponentModel.Bindable(True), _
        ComponentModel.DefaultValue(False)> _
        Public Property DisableScrollToControl() As Boolean
            Get
                Return mfDisableScrollToControl
            End Get
            Set(ByVal Value As Boolean)
                mfDisableScrollToControl = Value
            End Set
        End Property

        Public Event FocusOnClickChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        ''' <summary>
        ''' Overridable so a derived panel can react. The event is raised on every set, even when
        ''' the new value equals the old one.
        ''' </summary>
        Protected Overridable Sub OnFocusOnClickChanged()
            RaiseEvent FocusOnClickChanged(Me, New System.EventArgs)
        End Sub

        ''' <summary>
        ''' The base handler runs first, so MouseDown subscribers see the event before focus moves
        ''' to the panel.
        ''' </summary>
        Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
            MyBase.OnMouseDown(e)

            If FocusOnClick Then
                Me.Focus()
            End If
        End Sub

        ''' <summary>
        ''' The returned point is where the base panel scrolls to. Returning the current
        ''' DisplayRectangle location keeps the scroll position unchanged, so focusing a child
        ''' leaves the view where it is.
        ''' </summary>
        Protected Overrides Function ScrollToControl(ByVal activeControl As System.Windows.Forms.Control) As System.Drawing.Point
            If mfDisableScrollToControl Then
                Return Me.DisplayRectangle.Location
            Else
                Return MyBase.ScrollToControl(activeControl)
            End If
        End Function
    End Class
End Namespace
