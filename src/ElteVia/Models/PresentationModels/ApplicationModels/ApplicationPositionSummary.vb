' Extends PositionSummary with a display string for AvailableDate.
Imports ElteVia.Models.PresentationModels.PositionModels

Namespace Models.PresentationModels.ApplicationModels
    Public Class ApplicationPositionSummary
        Inherits PositionSummary
        Public Sub New()
            MyBase.New()
        End Sub
        Public ReadOnly Property AvailableDateLabel As String
            Get
                ' Uses the NewPortalDateFormatSlash setting, so changing that setting changes this
                ' label.
                Return AvailableDate.ToString(GlobalSettings.Default.NewPortalDateFormatSlash)
            End Get
        End Property
    End Class
End Namespace
