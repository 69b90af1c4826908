' Plain data holder that pairs an attachment's numeric ID and title with a web link model and has
' no logic of its own.
Imports M2Common
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Contracts
Imports ElteVia.Models.PresentationModels.GeneralModels
Imports M2Common.Web
Imports M2Common.Forms


Public Class AttachmentWebLinkModel

	Public Property ID As Long
	Public Property Title As String

	Public Property WebLink As WebLinkModel

End Class
