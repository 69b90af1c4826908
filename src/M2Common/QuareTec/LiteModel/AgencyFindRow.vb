' Holds an agency ID and a keyword as a serializable LiteRow with per-field change tracking. Each
' setter stores the current value, and while TrackChanges is False it stores the _Original copy
' too. HasChangesEX compares the pairs, and AcceptChanges copies current values into the copies.
Option Compare Text

Imports M2Common
Namespace Global.M2Common.LiteModel
    <Serializable()>
    Public Class AgencyFindRow
        Inherits LiteRow

#Region "Constructors"

        Public Sub New()

        End Sub

#End Region

#Region "Pool Methods"

        ''' <summary>
        ''' Left empty, so when a DataPool asks this row for a new ID nothing changes, and AgencyID
        ''' keeps whatever was set.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)

        End Sub
#End Region

#Region "Dereferencing Row IDs"

        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                ' Fixed rather than derived from AgencyID, so every instance reports the same
                ' IDNumber and IDString whatever its fields hold.
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                Return ""
            End Get
        End Property
#End Region

#Region "Change Tracking"

        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If mAgencyID <> mAgencyID_Original Then Return True
                ' Under Option Compare Text this test ignores case and treats Nothing as equal to
                ' "", so changing Keyword from "abc" to "ABC", or from Nothing to "", is not a
                ' change.
                If mKeyword <> mKeyword_Original Then Return True
                Return False
            End Get
        End Property

        Public Overrides Sub AcceptChanges()
            mAgencyID_Original = mAgencyID
            mKeyword_Original = mKeyword
        End Sub

#End Region

#Region "Data Fields"

        Private mAgencyID As Int32
        Private mAgencyID_Original As Int32
        Public Property AgencyID() As Int32
            Get
                Return mAgencyID
            End Get
            Set(value As Int32)
                mAgencyID = value

                If TrackChanges = False Then
                    mAgencyID_Original = value
                End If
            End Set
        End Property

        Private mKeyword As String
        Private mKeyword_Original As String
        Public Property Keyword() As String
            Get
                Return mKeyword
            End Get
            Set(value As String)
                mKeyword = value

                If TrackChanges = False Then
                    mKeyword_Original = value
                End If
            End Set
        End Property

#End Region

    End Class


End Namespace
