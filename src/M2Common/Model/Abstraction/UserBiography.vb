' Carries a user's biography text as a data row that is keyed by the user's ID and typed as a user
' account.
Namespace Model.Abstraction
    Public Class UserBiography
        Implements IDataRow
        Public Property UserID As Long
        Public Property Biography As String

        ''' <summary>
        ''' Mirrors UserID, so ToTypedLookup yields the user account row.
        ''' </summary>
        Public ReadOnly Property ID As Long Implements IDataRow.ID
            Get
                Return UserID
            End Get
        End Property

        Public ReadOnly Property TableType As M2Table Implements IDataRow.TableType
            Get
                Return M2Table.UserAccount
            End Get
        End Property

    End Class
End Namespace
