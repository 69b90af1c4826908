' Message carrying error text. TextValue and ErrorMessage read and write one backing field, so
' setting either property changes both.
Namespace Messages
    <Serializable()> _
    Public Class ExceptionMessage
        Implements IEBoardroomMessage
        Implements ITextMessage

#Region "Serialized Properties"
        ''' <summary>
        ''' Shared store for both properties; only TextValue carries the DataMember attribute, so
        ''' ErrorMessage adds no second copy of the text to the contract.
        ''' </summary>
        Private _ErrorMessage As String

        <Runtime.Serialization.DataMember()>
        Public Property TextValue As String Implements ITextMessage.TextValue
            Get
                Return _ErrorMessage
            End Get
            Set(ByVal value As String)
                _ErrorMessage = value
            End Set
        End Property
#End Region

        ''' <summary>
        ''' The name the program (020) sets the error text under: the same text as TextValue.
        ''' </summary>
        Public Property ErrorMessage As String
            Get
                Return _ErrorMessage
            End Get
            Set(ByVal value As String)
                _ErrorMessage = value
            End Set
        End Property
    End Class
End Namespace
