' Holds one Boolean per clerk role and combines the true ones into a single ClerkPermissions flag
' value.
Namespace Model.Abstraction
    Public Class ClerkPermissionsModel
        Public Property AgendaClerk As Boolean
        Public Property MinutesClerk As Boolean
        Public Property LetterFactoryClerk As Boolean
        Public Property BoardTraqClerk As Boolean

        Public ReadOnly Property Flags As ClerkPermissions
            Get
                ' Starts from None and ORs in one flag for each true property, so all false gives
                ' None, and AgendaClerk plus MinutesClerk gives Agenda Or Minutes; the order of
                ' the checks does not change the result.
                Dim oResult As ClerkPermissions = ClerkPermissions.None
                If AgendaClerk Then
                    oResult = oResult Or ClerkPermissions.Agenda
                End If
                If MinutesClerk Then
                    oResult = oResult Or ClerkPermissions.Minutes
                End If
                If BoardTraqClerk Then
                    oResult = oResult Or ClerkPermissions.BoardTraq
                End If
                If LetterFactoryClerk Then
                    oResult = oResult Or ClerkPermissions.LetterFactory
                End If
                Return oResult
            End Get
        End Property
    End Class
End Namespace
