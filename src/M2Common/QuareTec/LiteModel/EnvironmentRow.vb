' Holds an environment's Int16 ID and name as a serializable LiteRow with change tracking. Setters
' also fill the original while TrackChanges is False, HasChangesEX compares both pairs, and
' AcceptChanges makes the current values the baseline. The key comes from a DataPool and is
' exposed through IDNumber and IDString.
Option Compare Text

Imports M2Common
Namespace Global.M2Common.LiteModel
    <Serializable()>
    Public Class EnvironmentRow
        Inherits LiteRow

#Region "Constructors"

        Public Sub New()

        End Sub

#End Region

#Region "Pool Methods"

        Public Overrides Sub SetNewID(ByVal oPool As DataPool)

            ' CShort narrows the pool's number to the Int16 key, so the value has to lie within
            ' -32768 to 32767 to fit. The assignment goes through the setter, so the TrackChanges
            ' rule applies.
            EnvironmentID = CShort(oPool.GetNextFreeNewRecordID(Of EnvironmentRow)())
        End Sub
#End Region

#Region "Dereferencing Row IDs"

        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                Return mEnvironmentID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                Return CStr(mEnvironmentID)
            End Get
        End Property
#End Region

#Region "Change Tracking"

        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If mEnvironmentID <> mEnvironmentID_Original Then Return True
                ' Option Compare Text makes this test ignore case and treat Nothing as equal to
                ' "", so renaming "Prod" to "PROD" is not a change.
                If mEnvironmentName <> mEnvironmentName_Original Then Return True
                Return False
            End Get
        End Property

        Public Overrides Sub AcceptChanges()
            mEnvironmentID_Original = mEnvironmentID
            mEnvironmentName_Original = mEnvironmentName
        End Sub

#End Region

#Region "Data Fields"

        Private mEnvironmentID As Int16
        Private mEnvironmentID_Original As Int16

        Public Property EnvironmentID() As Int16
            Get
                Return mEnvironmentID
            End Get
            Set(ByVal value As Int16)
                mEnvironmentID = value

                If TrackChanges = False Then
                    mEnvironmentID_Original = value
                End If
            End Set
        End Property

        Private mEnvironmentName As String
        Private mEnvironmentName_Original As String

        Public Property EnvironmentName() As String
            Get
                Return mEnvironmentName
            End Get
            Set(ByVal value As String)
                mEnvironmentName = value

                If TrackChanges = False Then
                    mEnvironmentName_Original = value
                End If
            End Set
        End Property

#End Region

    End Class

End Namespace
