' Exception whose message names the failing device, for example "Error with Camera: not
' responding".
Imports M2Common
Namespace Global.M2Common.MediaTraq

    Public Class EncoderDeviceException : Inherits Exception

        Public Sub New(sDevice As String, sMessage As String)
            MyBase.New("Error with " & sDevice & ": " & sMessage)
        End Sub

    End Class

End Namespace
