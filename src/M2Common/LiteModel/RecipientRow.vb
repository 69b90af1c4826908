' Holds one recipient record as private fields, each paired with an _Original copy that keeps the
' last accepted value. Every setter writes the current field, and while TrackChanges is False it
' writes the same value into the copy, so values loaded before tracking starts never count as
' edits. Once tracking is on, HasChangesEX compares each field with its copy and AcceptChanges
' copies the current values over, making the row unchanged again. SetNewID takes an id from a
' DataPool through the RecipientID setter, and IDNumber and IDString hand that id to LiteRow
' callers.
Option Compare Binary

Namespace LiteModel

    ''' <summary>
    ''' The attribute lets the runtime serializer write every private field, the _Original copies
    ''' included, so a restored row reports the same pending changes it had when it was saved.
    ''' </summary>
    <Serializable()> _
    Public Class RecipientRow
        Inherits LiteRow

        ''' <summary>
        ''' Current id; HasChangesEX compares it with mRecipientID_Original, and IDNumber and
        ''' IDString both read this field directly.
        ''' </summary>
        Private mRecipientID As Integer
        ''' <summary>
        ''' Value of the id at the last AcceptChanges, or at the last assignment made while
        ''' TrackChanges was False.
        ''' </summary>
        Private mRecipientID_Original As Integer
        Public Property RecipientID As Integer
            Get
                Return mRecipientID
            End Get
            Set(value As Integer)
                mRecipientID = value
                ' The copy is written only with tracking off: assigning 7 then leaves both fields
                ' at 7 and HasChangesEX stays False; with tracking on, assigning 9 over an
                ' original of 7 moves only mRecipientID and the row reports a change.
                If Not Me.TrackChanges Then mRecipientID_Original = value
            End Set
        End Property

        ''' <summary>
        ''' Text fields may hold Nothing; the setters store whatever they are given, with no
        ''' trimming, length check or conversion of Nothing to an empty string.
        ''' </summary>
        Private mRecipientName As String
        Private mRecipientName_Original As String
        Public Property RecipientName As String
            Get
                Return mRecipientName
            End Get
            Set(value As String)
                mRecipientName = value
                If Not Me.TrackChanges Then mRecipientName_Original = value
            End Set
        End Property

        ''' <summary>
        ''' RecipientTypeID is a Byte, so this row can hold only type ids from 0 through 255.
        ''' </summary>
        Private mRecipientTypeID As Byte
        Private mRecipientTypeID_Original As Byte
        Public Property RecipientTypeID As Byte
            Get
                Return mRecipientTypeID
            End Get
            Set(value As Byte)
                mRecipientTypeID = value
                If Not Me.TrackChanges Then mRecipientTypeID_Original = value
            End Set
        End Property

        ''' <summary>
        ''' Nullable, so a recipient can carry no department at all; Nothing here is exactly what
        ''' IsDepartmentIDNull reports as True.
        ''' </summary>
        Private mDepartmentID As System.Nullable(Of Integer)
        Private mDepartmentID_Original As System.Nullable(Of Integer)
        Public Property DepartmentID As System.Nullable(Of Integer)
            Get
                Return mDepartmentID
            End Get
            Set(value As System.Nullable(Of Integer))
                mDepartmentID = value
                If Not Me.TrackChanges Then mDepartmentID_Original = value
            End Set
        End Property
        Public ReadOnly Property IsDepartmentIDNull() As Boolean
            Get
                ' True only when no value is stored; a stored 0 counts as present, so DepartmentID
                ' = 0 gives False.
                Return Not mDepartmentID.HasValue
            End Get
        End Property

        ''' <summary>
        ''' The name parts are stored apart from RecipientName, and nothing in this class builds one
        ''' from the others or keeps them in step.
        ''' </summary>
        Private mFirstName As String
        Private mFirstName_Original As String
        Public Property FirstName As String
            Get
                Return mFirstName
            End Get
            Set(value As String)
                mFirstName = value
                If Not Me.TrackChanges Then mFirstName_Original = value
            End Set
        End Property
        Public ReadOnly Property IsFirstNameNull() As Boolean
            Get
                ' Tests for Nothing only: an empty string gives False here, even though
                ' HasChangesEX treats Nothing and "" as the same value.
                Return mFirstName Is Nothing
            End Get
        End Property

        Private mMiddleName As String
        Private mMiddleName_Original As String
        Public Property MiddleName As String
            Get
                Return mMiddleName
            End Get
            Set(value As String)
                mMiddleName = value
                If Not Me.TrackChanges Then mMiddleName_Original = value
            End Set
        End Property
        Public ReadOnly Property IsMiddleNameNull() As Boolean
            Get
                Return mMiddleName Is Nothing
            End Get
        End Property

        Private mLastName As String
        Private mLastName_Original As String
        Public Property LastName As String
            Get
                Return mLastName
            End Get
            Set(value As String)
                mLastName = value
                If Not Me.TrackChanges Then mLastName_Original = value
            End Set
        End Property
        Public ReadOnly Property IsLastNameNull() As Boolean
            Get
                Return mLastName Is Nothing
            End Get
        End Property

        Private mCompany As String
        Private mCompany_Original As String
        Public Property Company As String
            Get
                Return mCompany
            End Get
            Set(value As String)
                mCompany = value
                If Not Me.TrackChanges Then mCompany_Original = value
            End Set
        End Property
        Public ReadOnly Property IsCompanyNull() As Boolean
            Get
                Return mCompany Is Nothing
            End Get
        End Property

        Private mSalutation As String
        Private mSalutation_Original As String
        Public Property Salutation As String
            Get
                Return mSalutation
            End Get
            Set(value As String)
                mSalutation = value
                If Not Me.TrackChanges Then mSalutation_Original = value
            End Set
        End Property
        Public ReadOnly Property IsSalutationNull() As Boolean
            Get
                Return mSalutation Is Nothing
            End Get
        End Property

        Private mTitle As String
        Private mTitle_Original As String
        Public Property Title As String
            Get
                Return mTitle
            End Get
            Set(value As String)
                mTitle = value
                If Not Me.TrackChanges Then mTitle_Original = value
            End Set
        End Property
        Public ReadOnly Property IsTitleNull() As Boolean
            Get
                Return mTitle Is Nothing
            End Get
        End Property

        Private mEmail As String
        Private mEmail_Original As String
        Public Property Email As String
            Get
                Return mEmail
            End Get
            Set(value As String)
                mEmail = value
                If Not Me.TrackChanges Then mEmail_Original = value
            End Set
        End Property
        ''' <summary>
        ''' Same Nothing-only test as the other IsNull properties, so an Email cleared to "" reports
        ''' False here while an Email never set reports True.
        ''' </summary>
        Public ReadOnly Property IsEmailNull() As Boolean
            Get
                Return mEmail Is Nothing
            End Get
        End Property

        Private mAddress1 As String
        Private mAddress1_Original As String
        Public Property Address1 As String
            Get
                Return mAddress1
            End Get
            Set(value As String)
                mAddress1 = value
                If Not Me.TrackChanges Then mAddress1_Original = value
            End Set
        End Property
        Public ReadOnly Property IsAddress1Null() As Boolean
            Get
                Return mAddress1 Is Nothing
            End Get
        End Property

        Private mAddress2 As String
        Private mAddress2_Original As String
        Public Property Address2 As String
            Get
                Return mAddress2
            End Get
            Set(value As String)
                mAddress2 = value
                If Not Me.TrackChanges Then mAddress2_Original = value
            End Set
        End Property
        Public ReadOnly Property IsAddress2Null() As Boolean
            Get
                Return mAddress2 Is Nothing
            End Get
        End Property

        Private mCity As String
        Private mCity_Original As String
        Public Property City As String
            Get
                Return mCity
            End Get
            Set(value As String)
                mCity = value
                If Not Me.TrackChanges Then mCity_Original = value
            End Set
        End Property
        Public ReadOnly Property IsCityNull() As Boolean
            Get
                Return mCity Is Nothing
            End Get
        End Property

        Private mState As String
        Private mState_Original As String
        Public Property State As String
            Get
                Return mState
            End Get
            Set(value As String)
                mState = value
                If Not Me.TrackChanges Then mState_Original = value
            End Set
        End Property
        Public ReadOnly Property IsStateNull() As Boolean
            Get
                Return mState Is Nothing
            End Get
        End Property

        ''' <summary>
        ''' Kept as text, so a value with leading zeros such as "01234" is stored exactly as given.
        ''' </summary>
        Private mZip As String
        Private mZip_Original As String
        Public Property Zip As String
            Get
                Return mZip
            End Get
            Set(value As String)
                mZip = value
                If Not Me.TrackChanges Then mZip_Original = value
            End Set
        End Property
        Public ReadOnly Property IsZipNull() As Boolean
            Get
                Return mZip Is Nothing
            End Get
        End Property

        Private mPhone As String
        Private mPhone_Original As String
        Public Property Phone As String
            Get
                Return mPhone
            End Get
            Set(value As String)
                mPhone = value
                If Not Me.TrackChanges Then mPhone_Original = value
            End Set
        End Property
        Public ReadOnly Property IsPhoneNull() As Boolean
            Get
                Return mPhone Is Nothing
            End Get
        End Property

        Private mFax As String
        Private mFax_Original As String
        Public Property Fax As String
            Get
                Return mFax
            End Get
            Set(value As String)
                mFax = value
                If Not Me.TrackChanges Then mFax_Original = value
            End Set
        End Property
        Public ReadOnly Property IsFaxNull() As Boolean
            Get
                Return mFax Is Nothing
            End Get
        End Property

        Private mNotes As String
        Private mNotes_Original As String
        Public Property Notes As String
            Get
                Return mNotes
            End Get
            Set(value As String)
                mNotes = value
                If Not Me.TrackChanges Then mNotes_Original = value
            End Set
        End Property
        Public ReadOnly Property IsNotesNull() As Boolean
            Get
                Return mNotes Is Nothing
            End Get
        End Property

        ''' <summary>
        ''' The four Boolean flags and their copies all start False, so on a new row they report no
        ''' change until one of them is set True with tracking on.
        ''' </summary>
        Private mSignOff As Boolean
        Private mSignOff_Original As Boolean
        Public Property SignOff As Boolean
            Get
                Return mSignOff
            End Get
            Set(value As Boolean)
                mSignOff = value
                If Not Me.TrackChanges Then mSignOff_Original = value
            End Set
        End Property

        Private mSendMail As Boolean
        Private mSendMail_Original As Boolean
        Public Property SendMail As Boolean
            Get
                Return mSendMail
            End Get
            Set(value As Boolean)
                mSendMail = value
                If Not Me.TrackChanges Then mSendMail_Original = value
            End Set
        End Property

        Private mSendEmail As Boolean
        Private mSendEmail_Original As Boolean
        Public Property SendEmail As Boolean
            Get
                Return mSendEmail
            End Get
            Set(value As Boolean)
                mSendEmail = value
                If Not Me.TrackChanges Then mSendEmail_Original = value
            End Set
        End Property

        Private mInactive As Boolean
        Private mInactive_Original As Boolean
        Public Property Inactive As Boolean
            Get
                Return mInactive
            End Get
            Set(value As Boolean)
                mInactive = value
                If Not Me.TrackChanges Then mInactive_Original = value
            End Set
        End Property

        ''' <summary>
        ''' Option Compare Binary makes every string &lt;&gt; below compare by character code, so case counts.
        ''' Changing "smith" to "Smith" is therefore reported as a change. VB string comparison
        ''' still treats Nothing as equal to an empty string, so that switch is not reported.
        ''' The first difference found returns True.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get

                ' Plain value fields are compared with <>; the order of the checks only decides
                ' which one returns first, not the result.
                If Me.mRecipientID <> Me.mRecipientID_Original Then Return True
                If Me.mRecipientName <> Me.mRecipientName_Original Then Return True
                If Me.mRecipientTypeID <> Me.mRecipientTypeID_Original Then Return True
                ' Nullable.Equals is used because <> on two Nullable values yields Nothing when
                ' either side is empty, and If treats Nothing as False; with Nullable.Equals a
                ' move from Nothing to 5 counts as a change, while Nothing against Nothing does
                ' not.
                If Not Nullable.Equals(Me.mDepartmentID, Me.mDepartmentID_Original) Then Return True
                If Me.mFirstName <> Me.mFirstName_Original Then Return True
                If Me.mMiddleName <> Me.mMiddleName_Original Then Return True
                If Me.mLastName <> Me.mLastName_Original Then Return True
                If Me.mCompany <> Me.mCompany_Original Then Return True
                If Me.mSalutation <> Me.mSalutation_Original Then Return True
                If Me.mTitle <> Me.mTitle_Original Then Return True
                If Me.mEmail <> Me.mEmail_Original Then Return True
                If Me.mAddress1 <> Me.mAddress1_Original Then Return True
                If Me.mAddress2 <> Me.mAddress2_Original Then Return True
                If Me.mCity <> Me.mCity_Original Then Return True
                If Me.mState <> Me.mState_Original Then Return True
                If Me.mZip <> Me.mZip_Original Then Return True
                If Me.mPhone <> Me.mPhone_Original Then Return True
                If Me.mFax <> Me.mFax_Original Then Return True
                If Me.mNotes <> Me.mNotes_Original Then Return True
                ' Booleans compare by value, so setting SignOff to True and back to False before
                ' this check leaves no change reported.
                If Me.mSignOff <> Me.mSignOff_Original Then Return True
                If Me.mSendMail <> Me.mSendMail_Original Then Return True
                If Me.mSendEmail <> Me.mSendEmail_Original Then Return True
                If Me.mInactive <> Me.mInactive_Original Then Return True

                ' Reached only when every current field equals its _Original copy.
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Copies each current field over its copy, so HasChangesEX returns False straight after;
        ''' this list must name the same fields as HasChangesEX, or a field left out here would go
        ''' on reporting a change after acceptance.
        ''' </summary>
        Public Overrides Sub AcceptChanges()

            Me.mRecipientID_Original = Me.mRecipientID
            Me.mRecipientName_Original = Me.mRecipientName
            Me.mRecipientTypeID_Original = Me.mRecipientTypeID
            ' The Nullable value is copied whole, so the copy keeps both whether a value is
            ' present and the number itself.
            Me.mDepartmentID_Original = Me.mDepartmentID
            Me.mFirstName_Original = Me.mFirstName
            Me.mMiddleName_Original = Me.mMiddleName
            Me.mLastName_Original = Me.mLastName
            Me.mCompany_Original = Me.mCompany
            Me.mSalutation_Original = Me.mSalutation
            Me.mTitle_Original = Me.mTitle
            Me.mEmail_Original = Me.mEmail
            Me.mAddress1_Original = Me.mAddress1
            Me.mAddress2_Original = Me.mAddress2
            Me.mCity_Original = Me.mCity
            Me.mState_Original = Me.mState
            Me.mZip_Original = Me.mZip
            Me.mPhone_Original = Me.mPhone
            Me.mFax_Original = Me.mFax
            Me.mNotes_Original = Me.mNotes
            Me.mSignOff_Original = Me.mSignOff
            Me.mSendMail_Original = Me.mSendMail
            Me.mSendEmail_Original = Me.mSendEmail
            Me.mInactive_Original = Me.mInactive

        End Sub

        Public Overrides Sub SetNewID(oPool As DataPool)
            ' Goes through the RecipientID property rather than the field, so the TrackChanges
            ' rule applies: with tracking off the new id also becomes the original, and with it on
            ' the row reports a change until AcceptChanges runs.
            Me.RecipientID = oPool.GetNextFreeNewRecordID(Of RecipientRow)()
        End Sub

        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                ' The Integer id widens to Long without loss, so 42 is returned as 42.
                Return Me.mRecipientID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                ' The Integer id is turned into its decimal text on return, so 42 gives "42" and
                ' -3 gives "-3".
                Return Me.mRecipientID
            End Get
        End Property

    End Class
End Namespace
