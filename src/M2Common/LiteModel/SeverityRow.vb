' Defines SeverityRow, a change-tracked LiteRow with a Byte key and a name. Setters fill the
' original as well as the current value while TrackChanges is False. HasChangesEX compares them,
' and AcceptChanges copies current values over the originals. Option Compare Text makes the name
' check ignore letter case.
Option Compare Text

Imports Newtonsoft.Json

Namespace LiteModel

#Region "Rows and Collections"

#Region "SeverityRow"

    <Serializable()> _
    Public Class SeverityRow
        Inherits LiteRow

        Public Sub New()
        End Sub

        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ' CByte narrows the pool's result to the Byte key. A value below 0 or above 255 throws
            ' an OverflowException before SeverityID is touched.
            SeverityID = CByte(oPool.GetNextFreeNewRecordID(Of SeverityRow)())
        End Sub

        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                Return Me._SeverityID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                Return CStr(Me._SeverityID)
            End Get
        End Property

        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If _SeverityID <> _SeverityID_Original Then Return True
                ' Case-insensitive under Option Compare Text: "High" to "HIGH" is not reported.
                If _SeverityName <> _SeverityName_Original Then Return True
                Return False
            End Get
        End Property

        Public Overrides Sub AcceptChanges()
            ' Resets both originals, so HasChangesEX reports False until the next tracked edit.
            _SeverityID_Original = _SeverityID
            _SeverityName_Original = _SeverityName
        End Sub


#Region "Properties"

        Public Property SeverityID() As System.Byte
            Get
                Return Me._SeverityID
            End Get
            Set(ByVal Value As System.Byte)
                Me._SeverityID = Value
                If Not TrackChanges Then Me._SeverityID_Original = Value
            End Set
        End Property
        Private _SeverityID As System.Byte
        Private _SeverityID_Original As System.Byte

        Public Property SeverityName() As String
            Get
                Return Me._SeverityName
            End Get
            Set(ByVal Value As String)
                Me._SeverityName = Value
                If Not TrackChanges Then Me._SeverityName_Original = Value
            End Set
        End Property
        Private _SeverityName As String
        Private _SeverityName_Original As String

#End Region

    End Class

#End Region

#End Region

#Region "Framework Classes"

#Region "Security Data datasets"

#End Region

#End Region

End Namespace
