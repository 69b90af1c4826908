' Prints an IPrintable model to a Stream in the requested MimeTypes format.
Imports MinuteTraqMisc

Namespace Services.Interfaces.HelperServiceInterfaces
Public Interface IPrintoutService

    Function PrintoutItem(ByVal Model As IPrintable, ByVal Format As Enums.MimeTypes) As IO.Stream

End Interface
End Namespace
