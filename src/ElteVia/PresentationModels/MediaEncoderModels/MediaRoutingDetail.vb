' A media routing rule for an encoder, holding server type, priority, subnet and mask, URL,
' destination encoder and flags, with a constructor that derives an auto-detected rule from an
' encoder's details.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums

Namespace PresentationModels.MediaEncoderModels

Public Class MediaRoutingDetail
    Implements IWithIDInt

    Public Property ID As Integer Implements IWithIDInt.ID
    Public Property EncoderID As Short?
    Public Property MediaServerType As MediaServerType
    Public Property Priority As Byte
    Public Property Subnet As String
    Public Property Mask As String
    Public Property MediaURL As String
    Public Property DestinationEncoder As Short?
    Public Property AutoDetected As Boolean
    Public Property Inactive As Boolean

    Public Sub New()
    End Sub

    Public Sub New(encoder As EncoderDetailModel)
        Me.EncoderID = CShort(encoder.ID)
        Me.MediaServerType = Enums.MediaServerType.MpegRsplus
        Me.Priority = 1
        Me.Subnet = encoder.NetworkInfo.PublicIP
        ' The all-ones mask limits the rule to the encoder's own public IP.
        Me.Mask = "255.255.255.255"
        Me.DestinationEncoder = CShort(encoder.ID)
        Me.AutoDetected = True
    End Sub

End Class

End Namespace
