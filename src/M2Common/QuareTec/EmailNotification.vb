' Holds one outgoing message: "; "-separated To and CC lists, a subject, and HTML and text bodies.
Imports M2Common
Namespace Global.M2Common

Public Class EmailNotification

    Public Recipients As String = ""
    Public RecipientsCC As String = ""
    Public Subject As String = ""
    Public HTMLBody As String = ""
    Public TextBody As String = ""

End Class
End Namespace
