Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The project's main string resources (Resources.resx): the texts the remote clients write
    ''' into their error logs.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ElteVia.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        ''' <summary>"Method: {0}"</summary>
        Friend ReadOnly Property Method_ErrorMessage_Format() As String
            Get
                Return ResourceManager.GetString("Method_ErrorMessage_Format", resourceCulture)
            End Get
        End Property

        ''' <summary>"Status code: {0}"</summary>
        Friend ReadOnly Property StatusCode_ErrorMessage_Format() As String
            Get
                Return ResourceManager.GetString("StatusCode_ErrorMessage_Format", resourceCulture)
            End Get
        End Property

        ''' <summary>"Status description: {0}"</summary>
        Friend ReadOnly Property StatusDescription_ErrorMessage_Format() As String
            Get
                Return ResourceManager.GetString("StatusDescription_ErrorMessage_Format", resourceCulture)
            End Get
        End Property

    End Module
End Namespace
