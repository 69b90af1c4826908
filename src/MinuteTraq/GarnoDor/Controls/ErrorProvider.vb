' A WinForms ErrorProvider whose ContainerControl setter also registers the provider on that
' container as its Form's ErrorProvider; for containers of another type the cast fails silently
' and only the base assignment remains.
Namespace GarnoDor.Controls
    Public Class ErrorProvider
        Inherits Global.System.Windows.Forms.ErrorProvider

        Public Shadows Property ContainerControl() As Global.System.Windows.Forms.ContainerControl
            Get
                Return MyBase.ContainerControl
            End Get
            Set(ByVal value As Global.System.Windows.Forms.ContainerControl)
                MyBase.ContainerControl = value
                Try
                    CType(value, Form).ErrorProvider = Me
                Catch
                End Try
            End Set
        End Property
    End Class
End Namespace
