' Bundles an address, an email and a phone that are fixed at construction, and reports through
' IsEmpty whether none of them holds data.
Imports M2Common
Imports MinuteTraqMisc

Namespace Models.PresentationModels.UserModels
    Public Class UserContactInfoModel
        Private ReadOnly mAddress As MinuteTraqMisc.Address
        Private ReadOnly mEmail As String
        Private ReadOnly mPhone As String

        ''' <summary>
        ''' Stores the arguments as given, including Nothing.
        ''' </summary>
        Public Sub New(Address As MinuteTraqMisc.Address, Email As String, Phone As String)
            mAddress = Address
            mEmail = Email
            mPhone = Phone
        End Sub

        Public Overloads ReadOnly Property Address As MinuteTraqMisc.Address
            Get
                Return mAddress
            End Get
        End Property

        Public Overloads ReadOnly Property Email As String
            Get
                Return mEmail
            End Get
        End Property

        Public Overloads ReadOnly Property Phone As String
            Get
                Return mPhone
            End Get
        End Property

        ''' <summary>
        ''' OrElse skips reading Address members when Address is Nothing, which avoids a null
        ''' reference. A non-null Address counts as empty only when Line1, Line2, City, State and
        ''' Postal all do. For example, with Address Nothing and Util.Empty true for both Phone and
        ''' Email, the result is True; any phone Util.Empty rejects makes it False.
        ''' </summary>
        Public ReadOnly Property IsEmpty() As Boolean
            Get
                Return (Address Is Nothing OrElse (Util.Empty(Address.Line1) AndAlso Util.Empty(Address.Line2) AndAlso
                        Util.Empty(Address.City) AndAlso Util.Empty(Address.State) AndAlso Util.Empty(Address.Postal))) AndAlso
                    Util.Empty(Phone) AndAlso Util.Empty(Email)
            End Get
        End Property

    End Class
End Namespace
