' Defines SecurityLockOutRow, a change-tracked LiteRow with an Integer key and a description.
' Setters write the current value and, while TrackChanges is False, the original as well.
' HasChangesEX compares the two, and AcceptChanges makes the current values the new baseline.
' Option Compare Text makes the description check case-insensitive.
Option Compare Text

Imports Newtonsoft.Json

Namespace LiteModel

#Region "Rows and Collections"

#Region "SecurityLockOutRow"

    <Serializable()> _
    Public Class SecurityLockOutRow
        Inherits LiteRow

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Goes through the SecurityLockOutID setter, so the original takes the new ID only while
        ''' TrackChanges is False.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            SecurityLockOutID = oPool.GetNextFreeNewRecordID(Of SecurityLockOutRow)()
        End Sub

        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                Return Me._SecurityLockOutID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                Return CStr(Me._SecurityLockOutID)
            End Get
        End Property

        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If _SecurityLockOutID <> _SecurityLockOutID_Original Then Return True
                ' Under Option Compare Text, changing "Locked" to "LOCKED" is not a change, and
                ' Nothing still equals an empty string.
                If _SecurityLockOutDesc <> _SecurityLockOutDesc_Original Then Return True
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Copies both fields into their _Original fields, after which HasChangesEX returns False.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            _SecurityLockOutID_Original = _SecurityLockOutID
            _SecurityLockOutDesc_Original = _SecurityLockOutDesc
        End Sub


#Region "Properties"

        Public Property SecurityLockOutID() As Integer
            Get
                Return Me._SecurityLockOutID
            End Get
            Set(ByVal Value As Integer)
                Me._SecurityLockOutID = Value
                If Not TrackChanges Then Me._SecurityLockOutID_Original = Value
            End Set
        End Property
        Private _SecurityLockOutID As Integer
        Private _SecurityLockOutID_Original As Integer

        Public Property SecurityLockOutDesc() As String
            Get
                Return Me._SecurityLockOutDesc
            End Get
            Set(ByVal Value As String)
                Me._SecurityLockOutDesc = Value
                If Not TrackChanges Then Me._SecurityLockOutDesc_Original = Value
            End Set
        End Property
        Private _SecurityLockOutDesc As String
        Private _SecurityLockOutDesc_Original As String

#End Region

    End Class

#End Region

#End Region

#Region "Framework Classes"

#Region "Security Data datasets"

#End Region

#End Region

End Namespace
