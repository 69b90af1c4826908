' Holds an agency's display details (name, phone, web address, postal address and logo file) as
' plain settable properties.
Imports MinuteTraqMisc

Namespace PresentationModels.AgencyModels


    Public Class AgencyDetailView

        Public Property Name As String
        Public Property Phone As String
        Public Property WebURL As String
        Public Property Address As Address
        Public Property Logo As DataFileWithID

    End Class

End Namespace
