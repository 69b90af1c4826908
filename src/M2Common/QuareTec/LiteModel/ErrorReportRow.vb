' Holds one error report's header fields as a serializable LiteRow with change tracking. Each of
' its 11 fields has a current value and an _Original. Setters fill both while TrackChanges is
' False, HasChangesEX compares the pairs, and AcceptChanges copies current values into originals.
' SetNewID takes the key from a DataPool, and IDNumber and IDString read it. ErrorReportTextID has
' the same Int32 type as the key of ErrorReportTextRow.
Option Compare Text

Imports M2Common
Namespace Global.M2Common.LiteModel
    <Serializable()>
    Public Class ErrorReportRow
        Inherits LiteRow

#Region "Constructors"

        Public Sub New()

        End Sub

#End Region

#Region "Pool Methods"

        Public Overrides Sub SetNewID(ByVal oPool As DataPool)

            ' Set through the property, so with tracking on the new ID differs from the original 0
            ' and is itself reported by HasChangesEX.
            ErrorReportID = oPool.GetNextFreeNewRecordID(Of ErrorReportRow)()
        End Sub
#End Region

#Region "Dereferencing Row IDs"

        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                ' Int32 widens to Long without loss; a row never given an ID reports 0.
                Return mErrorReportID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                Return CStr(mErrorReportID)
            End Get
        End Property
#End Region

#Region "Change Tracking"

        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If mErrorReportID <> mErrorReportID_Original Then Return True
                If mAgencyID <> mAgencyID_Original Then Return True
                If mUserID <> mUserID_Original Then Return True
                ' Option Compare Text applies to every string check here. UserName, Title,
                ' ProductName and ProductVersion ignore case and treat Nothing as equal to "", so
                ' changing "Admin" to "admin" is not a change.
                If mUserName <> mUserName_Original Then Return True
                If mTitle <> mTitle_Original Then Return True
                If mSeverity <> mSeverity_Original Then Return True
                ' <> on Int32? would give Nothing when either side has no value, and If treats
                ' Nothing as False. Nullable.Equals instead reports a move from Nothing to 7 as a
                ' change and Nothing against Nothing as none.
                If Not Nullable.Equals(mErrorTranslationID, mErrorTranslationID_Original) Then Return True
                ' DateTime <> compares ticks only. Two values with the same clock time but a
                ' different Kind count as equal, while a difference of a single tick counts as a
                ' change.
                If mCreated <> mCreated_Original Then Return True
                If mProductName <> mProductName_Original Then Return True
                If mProductVersion <> mProductVersion_Original Then Return True
                If mErrorReportTextID <> mErrorReportTextID_Original Then Return True
                ' Reached only when all 11 pairs match; a new field needs a check here and a line
                ' in AcceptChanges.
                Return False
            End Get
        End Property

        ''' <summary>
        ''' After these copies, HasChangesEX returns False until a tracked setter stores a value
        ''' that differs from its original.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mErrorReportID_Original = mErrorReportID
            mAgencyID_Original = mAgencyID
            mUserID_Original = mUserID
            mUserName_Original = mUserName
            mTitle_Original = mTitle
            mSeverity_Original = mSeverity
            mErrorTranslationID_Original = mErrorTranslationID
            mCreated_Original = mCreated
            mProductName_Original = mProductName
            mProductVersion_Original = mProductVersion
            mErrorReportTextID_Original = mErrorReportTextID
        End Sub

#End Region

#Region "Data Fields"

        Private mErrorReportID As Int32
        Private mErrorReportID_Original As Int32

        Public Property ErrorReportID() As Int32
            Get
                Return mErrorReportID
            End Get
            Set(ByVal value As Int32)
                mErrorReportID = value

                If TrackChanges = False Then
                    mErrorReportID_Original = value
                End If
            End Set
        End Property

        Private mAgencyID As Int32
        Private mAgencyID_Original As Int32

        Public Property AgencyID() As Int32
            Get
                Return mAgencyID
            End Get
            Set(ByVal value As Int32)
                mAgencyID = value

                If TrackChanges = False Then
                    mAgencyID_Original = value
                End If
            End Set
        End Property

        Private mUserID As Int32
        Private mUserID_Original As Int32

        Public Property UserID() As Int32
            Get
                Return mUserID
            End Get
            Set(ByVal value As Int32)
                mUserID = value

                If TrackChanges = False Then
                    mUserID_Original = value
                End If
            End Set
        End Property

        Private mUserName As String
        Private mUserName_Original As String

        Public Property UserName() As String
            Get
                Return mUserName
            End Get
            Set(ByVal value As String)
                mUserName = value

                If TrackChanges = False Then
                    mUserName_Original = value
                End If
            End Set
        End Property

        Private mTitle As String
        Private mTitle_Original As String

        Public Property Title() As String
            Get
                Return mTitle
            End Get
            Set(ByVal value As String)
                mTitle = value

                If TrackChanges = False Then
                    mTitle_Original = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Any Int32 is accepted; the setter does not limit Severity to a range.
        ''' </summary>
        Private mSeverity As Int32
        Private mSeverity_Original As Int32

        Public Property Severity() As Int32
            Get
                Return mSeverity
            End Get
            Set(ByVal value As Int32)
                mSeverity = value

                If TrackChanges = False Then
                    mSeverity_Original = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable, so Nothing stays distinct from 0, and a move between them counts as a change.
        ''' </summary>
        Private mErrorTranslationID As Int32?
        Private mErrorTranslationID_Original As Int32?

        Public Property ErrorTranslationID() As Int32?
            Get
                Return mErrorTranslationID
            End Get
            Set(ByVal value As Int32?)
                mErrorTranslationID = value

                If TrackChanges = False Then
                    mErrorTranslationID_Original = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' The constructor does not fill this in, so it stays DateTime.MinValue until set, and the
        ''' original holds the same value.
        ''' </summary>
        Private mCreated As DateTime
        Private mCreated_Original As DateTime

        Public Property Created() As DateTime
            Get
                Return mCreated
            End Get
            Set(ByVal value As DateTime)
                mCreated = value

                If TrackChanges = False Then
                    mCreated_Original = value
                End If
            End Set
        End Property

        Private mProductName As String
        Private mProductName_Original As String

        Public Property ProductName() As String
            Get
                Return mProductName
            End Get
            Set(ByVal value As String)
                mProductName = value

                If TrackChanges = False Then
                    mProductName_Original = value
                End If
            End Set
        End Property

        Private mProductVersion As String
        Private mProductVersion_Original As String

        Public Property ProductVersion() As String
            Get
                Return mProductVersion
            End Get
            Set(ByVal value As String)
                mProductVersion = value

                If TrackChanges = False Then
                    mProductVersion_Original = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' The setter takes any Int32 and checks nothing against ErrorReportTextRow.
        ''' </summary>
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

#End Region

    End Class

End Namespace
