' Holds an error report's text parts (a message, two location strings and exception XML) under an
' Int32 key, as a serializable LiteRow with change tracking. Setters also fill the original while
' TrackChanges is False, HasChangesEX compares the five pairs, and AcceptChanges copies current
' values into originals. The key comes from a DataPool through SetNewID.
Option Compare Text

Imports M2Common
Namespace Global.M2Common.LiteModel
    <Serializable()>
    Public Class ErrorReportTextRow
        Inherits LiteRow

#Region "Constructors"

        Public Sub New()

        End Sub

#End Region

#Region "Pool Methods"

        Public Overrides Sub SetNewID(ByVal oPool As DataPool)

            ' Goes through the setter, so the TrackChanges rule decides whether the new ID also
            ' becomes the baseline.
            ErrorReportTextID = oPool.GetNextFreeNewRecordID(Of ErrorReportTextRow)()
        End Sub
#End Region

#Region "Dereferencing Row IDs"

        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                ' Widened to Long. ErrorReportRow keeps a value of the same Int32 type in its
                ' ErrorReportTextID field.
                Return mErrorReportTextID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                Return CStr(mErrorReportTextID)
            End Get
        End Property
#End Region

#Region "Change Tracking"

        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If mErrorReportTextID <> mErrorReportTextID_Original Then Return True
                If mErrorMessage <> mErrorMessage_Original Then Return True
                If mLocationThrown <> mLocationThrown_Original Then Return True
                If mLocationHandled <> mLocationHandled_Original Then Return True
                ' Compared in full on every HasChangesEX call under Option Compare Text. XML that
                ' differs only in letter case counts as unchanged, and the cost grows with the
                ' length of the text.
                If mExceptionXML <> mExceptionXML_Original Then Return True
                Return False
            End Get
        End Property

        ''' <summary>
        ''' After this, HasChangesEX stays False until a tracked setter stores a value that differs
        ''' from its copy.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mErrorReportTextID_Original = mErrorReportTextID
            mErrorMessage_Original = mErrorMessage
            mLocationThrown_Original = mLocationThrown
            mLocationHandled_Original = mLocationHandled
            mExceptionXML_Original = mExceptionXML
        End Sub

#End Region

#Region "Data Fields"

        Private mErrorReportTextID As Int32
        Private mErrorReportTextID_Original As Int32

        Public Property ErrorReportTextID() As Int32
            Get
                Return mErrorReportTextID
            End Get
            Set(ByVal value As Int32)
                mErrorReportTextID = value

                If TrackChanges = False Then
                    mErrorReportTextID_Original = value
                End If
            End Set
        End Property

        Private mErrorMessage As String
        Private mErrorMessage_Original As String

        Public Property ErrorMessage() As String
            Get
                Return mErrorMessage
            End Get
            Set(ByVal value As String)
                mErrorMessage = value

                If TrackChanges = False Then
                    mErrorMessage_Original = value
                End If
            End Set
        End Property

        Private mLocationThrown As String
        Private mLocationThrown_Original As String

        Public Property LocationThrown() As String
            Get
                Return mLocationThrown
            End Get
            Set(ByVal value As String)
                mLocationThrown = value

                If TrackChanges = False Then
                    mLocationThrown_Original = value
                End If
            End Set
        End Property

        Private mLocationHandled As String
        Private mLocationHandled_Original As String

        Public Property LocationHandled() As String
            Get
                Return mLocationHandled
            End Get
            Set(ByVal value As String)
                mLocationHandled = value

                If TrackChanges = False Then
                    mLocationHandled_Original = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Stored as given; the setter neither parses the text nor checks that it is well-formed
        ''' XML.
        ''' </summary>
        Private mExceptionXML As String
        Private mExceptionXML_Original As String

        Public Property ExceptionXML() As String
            Get
                Return mExceptionXML
            End Get
            Set(ByVal value As String)
                mExceptionXML = value

                If TrackChanges = False Then
                    mExceptionXML_Original = value
                End If
            End Set
        End Property

#End Region

    End Class

End Namespace
