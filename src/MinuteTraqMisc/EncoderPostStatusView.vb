''' <summary>
''' Carries an encoder's status report: its identity, status, client version, local and public
''' addresses, publishing point, current media and timestamped errors. UseOldMethod is left out of
''' Newtonsoft.Json serialization.
''' </summary>
Public Class EncoderPostStatusView
    Public ID As Integer
    Public Status As Enums.MediaEncoderStatus
    Public ClientVersion As Version
    Public LocalIP As String
    Public PublishingPoint As String
    Public MediaID As Long
    Public EncoderErrors As EncoderErrorView()

    Public PublicIP As String
    <Newtonsoft.Json.JsonIgnore>
    Public Property UseOldMethod As Boolean

End Class

Public Class EncoderErrorView
    Public Timestamp As DateTime
    Public Message As String
End Class
