' Holds nine serializable row classes that inherit LiteRow and keep two copies of every column, so
' edits can be detected. Each public property writes its private field and, while TrackChanges is
' False, also the matching _Original field, so values assigned before tracking is switched on
' become the baseline. HasChangesEX compares each field with its _Original and answers True at the
' first mismatch. AcceptChanges copies the current values over the _Original fields to form a new
' baseline. Five classes draw a fresh key from DataPool.GetNextFreeNewRecordID in SetNewID and
' report it through IDNumber and IDString; the other four leave SetNewID empty and report 0 and an
' empty string.
Option Compare Binary

#Region "Imports statements"

Imports Newtonsoft.Json

#End Region

Namespace LiteModel

#Region "Rows and Collections"

#Region "ResolutionCategoryRow"

    ''' <summary>
    ''' Represents one resolution category with an Integer key, a name, Boolean options, an Inactive
    ''' flag and four optional Int32 values held as Nullable(Of Int32). Every column is a pair: a
    ''' current field and an _Original field. The overrides and AcceptChanges read and write only
    ''' those pairs.
    ''' </summary>
    <Serializable()> _
    Public Class ResolutionCategoryRow
        Inherits LiteRow

        ''' <summary>
        ''' Sets nothing, so each current field and its _Original start at the same type default (0,
        ''' False or Nothing), and a new instance reports no changes.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Draws the next free ID for this row type from the pool. The assignment goes through the
        ''' ResolutionCategoryID property, so while TrackChanges is False the original takes the new
        ''' ID as well. While it is True the original keeps the old value, and HasChangesEX returns
        ''' True at its first check.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ResolutionCategoryID = oPool.GetNextFreeNewRecordID(Of ResolutionCategoryRow)()
        End Sub

        ''' <summary>
        ''' Widens the Integer key to Long without loss, so ID 42 is reported as 42.
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                Return Me._ResolutionCategoryID
            End Get
        End Property

        ''' <summary>
        ''' CStr writes the key as plain decimal digits; for example, 42 becomes "42".
        ''' </summary>
        Public Overrides ReadOnly Property IDString() As String
            Get
                Return CStr(Me._ResolutionCategoryID)
            End Get
        End Property

        ''' <summary>
        ''' Option Compare Binary makes the String comparisons here case-sensitive, so renaming
        ''' "Planning" to "PLANNING" is reported. VB string comparison still treats Nothing and
        ''' "" as equal, so a name going from Nothing to "" is not reported. The check
        ''' returns at the first field that differs, so the order of the lines does not change the
        ''' result.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                ' The key is compared too, so a new ID assigned while tracking is on counts as an
                ' edit.
                If _ResolutionCategoryID <> _ResolutionCategoryID_Original Then Return True
                If _ResolutionCategoryName <> _ResolutionCategoryName_Original Then Return True
                If _VisibleAllFileTypes <> _VisibleAllFileTypes_Original Then Return True
                If _VisibleAllDepartments <> _VisibleAllDepartments_Original Then Return True
                ' Nullable.Equals is needed here because VB's <> on two Nullable values yields
                ' Nothing when either side is empty, and If treats Nothing as False, so a move
                ' from Nothing to 5 would go unreported. Nullable.Equals returns True only when
                ' both sides are empty or both hold the same number, so that move makes this line
                ' return True.
                If Not Nullable.Equals(_LetterDistributionListID, _LetterDistributionListID_Original) Then Return True
                If _CreatePublicHearing <> _CreatePublicHearing_Original Then Return True
                ' Same Nullable rule as above: Nothing against Nothing is unchanged, and Nothing
                ' against 2 is a change.
                If Not Nullable.Equals(_LegalNoticeTypeID, _LegalNoticeTypeID_Original) Then Return True
                If Not Nullable.Equals(_FunctionalCategoryID, _FunctionalCategoryID_Original) Then Return True
                If _RequireFinImp <> _RequireFinImp_Original Then Return True
                If Not Nullable.Equals(_VotePassBasisID, _VotePassBasisID_Original) Then Return True
                If _Inactive <> _Inactive_Original Then Return True
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Copies each current value over its _Original field, after which HasChangesEX returns
        ''' False until a property is set again while TrackChanges is True. It covers the same
        ''' eleven fields that HasChangesEX checks. A column added to one list has to be added to
        ''' the other, or its edits would either go undetected or never be cleared.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            _ResolutionCategoryID_Original = _ResolutionCategoryID
            _ResolutionCategoryName_Original = _ResolutionCategoryName
            _VisibleAllFileTypes_Original = _VisibleAllFileTypes
            _VisibleAllDepartments_Original = _VisibleAllDepartments
            _LetterDistributionListID_Original = _LetterDistributionListID
            _CreatePublicHearing_Original = _CreatePublicHearing
            _LegalNoticeTypeID_Original = _LegalNoticeTypeID
            _FunctionalCategoryID_Original = _FunctionalCategoryID
            _RequireFinImp_Original = _RequireFinImp
            _VotePassBasisID_Original = _VotePassBasisID
            _Inactive_Original = _Inactive
        End Sub


#Region "Properties"

        ''' <summary>
        ''' Each property here follows one pattern. The setter always updates the current field, and
        ''' it copies the value into the _Original field only while TrackChanges is False. Values
        ''' assigned before tracking starts therefore leave the row unchanged, while later
        ''' assignments open a gap that HasChangesEX detects.
        ''' </summary>
        Public Property ResolutionCategoryID() As Integer
            Get
                Return Me._ResolutionCategoryID
            End Get
            Set(ByVal Value As Integer)
                Me._ResolutionCategoryID = Value
                If Not TrackChanges Then Me._ResolutionCategoryID_Original = Value
            End Set
        End Property
        ''' <summary>
        ''' Current key. The _Original field beside it is the baseline, written by the setter while
        ''' tracking is off and by AcceptChanges.
        ''' </summary>
        Private _ResolutionCategoryID As Integer
        Private _ResolutionCategoryID_Original As Integer

        Public Property ResolutionCategoryName() As String
            Get
                Return Me._ResolutionCategoryName
            End Get
            Set(ByVal Value As String)
                Me._ResolutionCategoryName = Value
                If Not TrackChanges Then Me._ResolutionCategoryName_Original = Value
            End Set
        End Property
        Private _ResolutionCategoryName As String
        Private _ResolutionCategoryName_Original As String

        Public Property VisibleAllFileTypes() As Boolean
            Get
                Return Me._VisibleAllFileTypes
            End Get
            Set(ByVal Value As Boolean)
                Me._VisibleAllFileTypes = Value
                If Not TrackChanges Then Me._VisibleAllFileTypes_Original = Value
            End Set
        End Property
        Private _VisibleAllFileTypes As Boolean
        Private _VisibleAllFileTypes_Original As Boolean

        Public Property VisibleAllDepartments() As Boolean
            Get
                Return Me._VisibleAllDepartments
            End Get
            Set(ByVal Value As Boolean)
                Me._VisibleAllDepartments = Value
                If Not TrackChanges Then Me._VisibleAllDepartments_Original = Value
            End Set
        End Property
        Private _VisibleAllDepartments As Boolean
        Private _VisibleAllDepartments_Original As Boolean

        ''' <summary>
        ''' Nothing stands for "no value" and is copied to the original exactly like a number while
        ''' tracking is off.
        ''' </summary>
        Public Property LetterDistributionListID() As System.Nullable(Of Int32)
            Get
                Return Me._LetterDistributionListID
            End Get
            Set(ByVal Value As System.Nullable(Of Int32))
                Me._LetterDistributionListID = Value
                If Not TrackChanges Then Me._LetterDistributionListID_Original = Value
            End Set
        End Property
        Private _LetterDistributionListID As System.Nullable(Of Int32)
        Private _LetterDistributionListID_Original As System.Nullable(Of Int32)
        ''' <summary>
        ''' For a Nullable, Is Nothing tests whether a value is held, so this returns True only when
        ''' the field is empty. A stored 0 gives False.
        ''' </summary>
        Public ReadOnly Property IsLetterDistributionListIDNull() As Boolean
            Get
                Return (Me._LetterDistributionListID Is Nothing)
            End Get
        End Property

        Public Property CreatePublicHearing() As Boolean
            Get
                Return Me._CreatePublicHearing
            End Get
            Set(ByVal Value As Boolean)
                Me._CreatePublicHearing = Value
                If Not TrackChanges Then Me._CreatePublicHearing_Original = Value
            End Set
        End Property
        Private _CreatePublicHearing As Boolean
        Private _CreatePublicHearing_Original As Boolean

        Public Property LegalNoticeTypeID() As System.Nullable(Of Int32)
            Get
                Return Me._LegalNoticeTypeID
            End Get
            Set(ByVal Value As System.Nullable(Of Int32))
                Me._LegalNoticeTypeID = Value
                If Not TrackChanges Then Me._LegalNoticeTypeID_Original = Value
            End Set
        End Property
        Private _LegalNoticeTypeID As System.Nullable(Of Int32)
        Private _LegalNoticeTypeID_Original As System.Nullable(Of Int32)
        ''' <summary>
        ''' True only when LegalNoticeTypeID holds no value; 0 counts as a value and gives False.
        ''' </summary>
        Public ReadOnly Property IsLegalNoticeTypeIDNull() As Boolean
            Get
                Return (Me._LegalNoticeTypeID Is Nothing)
            End Get
        End Property

        Public Property FunctionalCategoryID() As System.Nullable(Of Int32)
            Get
                Return Me._FunctionalCategoryID
            End Get
            Set(ByVal Value As System.Nullable(Of Int32))
                Me._FunctionalCategoryID = Value
                If Not TrackChanges Then Me._FunctionalCategoryID_Original = Value
            End Set
        End Property
        Private _FunctionalCategoryID As System.Nullable(Of Int32)
        Private _FunctionalCategoryID_Original As System.Nullable(Of Int32)
        ''' <summary>
        ''' Reads the field directly, so it reflects the current value, not the _Original one.
        ''' </summary>
        Public ReadOnly Property IsFunctionalCategoryIDNull() As Boolean
            Get
                Return (Me._FunctionalCategoryID Is Nothing)
            End Get
        End Property

        ''' <summary>
        ''' A plain tracked Boolean: switching it from False to True after tracking starts makes
        ''' HasChangesEX return True.
        ''' </summary>
        Public Property RequireFinImp() As Boolean
            Get
                Return Me._RequireFinImp
            End Get
            Set(ByVal Value As Boolean)
                Me._RequireFinImp = Value
                If Not TrackChanges Then Me._RequireFinImp_Original = Value
            End Set
        End Property
        Private _RequireFinImp As Boolean
        Private _RequireFinImp_Original As Boolean

        Public Property VotePassBasisID() As System.Nullable(Of Int32)
            Get
                Return Me._VotePassBasisID
            End Get
            Set(ByVal Value As System.Nullable(Of Int32))
                Me._VotePassBasisID = Value
                If Not TrackChanges Then Me._VotePassBasisID_Original = Value
            End Set
        End Property
        Private _VotePassBasisID As System.Nullable(Of Int32)
        Private _VotePassBasisID_Original As System.Nullable(Of Int32)
        ''' <summary>
        ''' Like the other Is…Null properties, this tests the current field only; an empty original
        ''' with a filled current still gives False here.
        ''' </summary>
        Public ReadOnly Property IsVotePassBasisIDNull() As Boolean
            Get
                Return (Me._VotePassBasisID Is Nothing)
            End Get
        End Property

        Public Property Inactive() As Boolean
            Get
                Return Me._Inactive
            End Get
            Set(ByVal Value As Boolean)
                Me._Inactive = Value
                If Not TrackChanges Then Me._Inactive_Original = Value
            End Set
        End Property
        Private _Inactive As Boolean
        Private _Inactive_Original As Boolean

#End Region

    End Class

#End Region

#Region "ResolutionFunctionRow"

    ''' <summary>
    ''' Pairs a ResolutionID with a FunctionID and has no single key of its own, so its ID members
    ''' return fixed defaults rather than a stored value.
    ''' </summary>
    <Serializable()> _
    Public Class ResolutionFunctionRow
        Inherits LiteRow

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Left empty because there is no key field to fill; ResolutionID and FunctionID keep
        ''' whatever the caller assigned.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
        End Sub

        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                ' Nothing converted to Long is 0, so IDNumber is 0 for every instance and does not
                ' distinguish one row from another.
                Return Nothing
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                ' Always the empty string, matching the 0 from IDNumber.
                Return ""
            End Get
        End Property

        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                ' Both columns are checked, so changing either one while tracking is on marks the
                ' row changed.
                If _ResolutionID <> _ResolutionID_Original Then Return True
                If _FunctionID <> _FunctionID_Original Then Return True
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Resets the baseline for both columns, after which HasChangesEX returns False.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            _ResolutionID_Original = _ResolutionID
            _FunctionID_Original = _FunctionID
        End Sub


#Region "Properties"

        ''' <summary>
        ''' Same tracking pattern as the other properties: the current field always takes the value,
        ''' and the original takes it only while TrackChanges is False.
        ''' </summary>
        Public Property ResolutionID() As Integer
            Get
                Return Me._ResolutionID
            End Get
            Set(ByVal Value As Integer)
                Me._ResolutionID = Value
                If Not TrackChanges Then Me._ResolutionID_Original = Value
            End Set
        End Property
        Private _ResolutionID As Integer
        Private _ResolutionID_Original As Integer

        Public Property FunctionID() As Integer
            Get
                Return Me._FunctionID
            End Get
            Set(ByVal Value As Integer)
                Me._FunctionID = Value
                If Not TrackChanges Then Me._FunctionID_Original = Value
            End Set
        End Property
        Private _FunctionID As Integer
        Private _FunctionID_Original As Integer

#End Region

    End Class

#End Region

#Region "ResolutionProjectRow"

    ''' <summary>
    ''' Same shape as ResolutionFunctionRow, with ProjectID in place of FunctionID, and likewise
    ''' without a key of its own.
    ''' </summary>
    <Serializable()> _
    Public Class ResolutionProjectRow
        Inherits LiteRow

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Nothing to assign: the row holds no key field, and ResolutionID and ProjectID are left
        ''' as set.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
        End Sub

        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                ' Returns 0 for every instance, since Nothing converted to Long is 0.
                Return Nothing
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                Return ""
            End Get
        End Property

        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If _ResolutionID <> _ResolutionID_Original Then Return True
                ' A change to either ResolutionID or ProjectID while tracking is on makes this
                ' return True.
                If _ProjectID <> _ProjectID_Original Then Return True
                Return False
            End Get
        End Property

        Public Overrides Sub AcceptChanges()
            _ResolutionID_Original = _ResolutionID
            _ProjectID_Original = _ProjectID
        End Sub


#Region "Properties"

        Public Property ResolutionID() As Integer
            Get
                Return Me._ResolutionID
            End Get
            Set(ByVal Value As Integer)
                Me._ResolutionID = Value
                If Not TrackChanges Then Me._ResolutionID_Original = Value
            End Set
        End Property
        Private _ResolutionID As Integer
        Private _ResolutionID_Original As Integer

        Public Property ProjectID() As Integer
            Get
                Return Me._ProjectID
            End Get
            Set(ByVal Value As Integer)
                Me._ProjectID = Value
                If Not TrackChanges Then Me._ProjectID_Original = Value
            End Set
        End Property
        Private _ProjectID As Integer
        Private _ProjectID_Original As Integer

#End Region

    End Class

#End Region

#Region "ResolutionRecipientRow"

    ''' <summary>
    ''' Pairs a ResolutionID with a RecipientID and carries a SendLetter flag. Like the other rows
    ''' without their own key, it reports 0 and an empty string as its ID.
    ''' </summary>
    <Serializable()> _
    Public Class ResolutionRecipientRow
        Inherits LiteRow

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Empty for the same reason as the other rows without a key: no ID field exists to receive
        ''' a pool value.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
        End Sub

        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                Return Nothing
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                Return ""
            End Get
        End Property

        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If _ResolutionID <> _ResolutionID_Original Then Return True
                If _RecipientID <> _RecipientID_Original Then Return True
                ' SendLetter is tracked as well, so toggling it after tracking starts makes
                ' HasChangesEX return True even when both IDs are unchanged.
                If _SendLetter <> _SendLetter_Original Then Return True
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Clears all three differences at once by copying the current values into their _Original
        ''' fields.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            _ResolutionID_Original = _ResolutionID
            _RecipientID_Original = _RecipientID
            _SendLetter_Original = _SendLetter
        End Sub


#Region "Properties"

        Public Property ResolutionID() As Integer
            Get
                Return Me._ResolutionID
            End Get
            Set(ByVal Value As Integer)
                Me._ResolutionID = Value
                If Not TrackChanges Then Me._ResolutionID_Original = Value
            End Set
        End Property
        Private _ResolutionID As Integer
        Private _ResolutionID_Original As Integer

        Public Property RecipientID() As Integer
            Get
                Return Me._RecipientID
            End Get
            Set(ByVal Value As Integer)
                Me._RecipientID = Value
                If Not TrackChanges Then Me._RecipientID_Original = Value
            End Set
        End Property
        Private _RecipientID As Integer
        Private _RecipientID_Original As Integer

        Public Property SendLetter() As Boolean
            Get
                Return Me._SendLetter
            End Get
            Set(ByVal Value As Boolean)
                Me._SendLetter = Value
                If Not TrackChanges Then Me._SendLetter_Original = Value
            End Set
        End Property
        Private _SendLetter As Boolean
        Private _SendLetter_Original As Boolean

#End Region

    End Class

#End Region

#Region "ResolutionSaveReasonRow"

    ''' <summary>
    ''' Represents a save reason with an Integer key, a name, three Boolean options, an optional
    ''' DefaultText and an Inactive flag.
    ''' </summary>
    <Serializable()> _
    Public Class ResolutionSaveReasonRow
        Inherits LiteRow

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The pool's next free ID goes through the ResolutionSaveReasonID setter, so the original
        ''' follows it only when TrackChanges is False.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ResolutionSaveReasonID = oPool.GetNextFreeNewRecordID(Of ResolutionSaveReasonRow)()
        End Sub

        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                Return Me._ResolutionSaveReasonID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                Return CStr(Me._ResolutionSaveReasonID)
            End Get
        End Property

        ''' <summary>
        ''' DefaultText is compared under Option Compare Binary. A case-only edit is reported, but a
        ''' swap between Nothing and "" is not reported as a change.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If _ResolutionSaveReasonID <> _ResolutionSaveReasonID_Original Then Return True
                ' The name is compared ordinally too, so "Other" and "other" count as different.
                If _ResolutionSaveReasonName <> _ResolutionSaveReasonName_Original Then Return True
                If _ResetApprovals <> _ResetApprovals_Original Then Return True
                If _IncrementRevision <> _IncrementRevision_Original Then Return True
                If _SendEmail <> _SendEmail_Original Then Return True
                If _DefaultText <> _DefaultText_Original Then Return True
                If _Inactive <> _Inactive_Original Then Return True
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Copies the seven fields that HasChangesEX compares into their _Original fields.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            _ResolutionSaveReasonID_Original = _ResolutionSaveReasonID
            _ResolutionSaveReasonName_Original = _ResolutionSaveReasonName
            _ResetApprovals_Original = _ResetApprovals
            _IncrementRevision_Original = _IncrementRevision
            _SendEmail_Original = _SendEmail
            _DefaultText_Original = _DefaultText
            _Inactive_Original = _Inactive
        End Sub


#Region "Properties"

        Public Property ResolutionSaveReasonID() As Integer
            Get
                Return Me._ResolutionSaveReasonID
            End Get
            Set(ByVal Value As Integer)
                Me._ResolutionSaveReasonID = Value
                If Not TrackChanges Then Me._ResolutionSaveReasonID_Original = Value
            End Set
        End Property
        Private _ResolutionSaveReasonID As Integer
        Private _ResolutionSaveReasonID_Original As Integer

        Public Property ResolutionSaveReasonName() As String
            Get
                Return Me._ResolutionSaveReasonName
            End Get
            Set(ByVal Value As String)
                Me._ResolutionSaveReasonName = Value
                If Not TrackChanges Then Me._ResolutionSaveReasonName_Original = Value
            End Set
        End Property
        Private _ResolutionSaveReasonName As String
        Private _ResolutionSaveReasonName_Original As String

        Public Property ResetApprovals() As Boolean
            Get
                Return Me._ResetApprovals
            End Get
            Set(ByVal Value As Boolean)
                Me._ResetApprovals = Value
                If Not TrackChanges Then Me._ResetApprovals_Original = Value
            End Set
        End Property
        Private _ResetApprovals As Boolean
        Private _ResetApprovals_Original As Boolean

        Public Property IncrementRevision() As Boolean
            Get
                Return Me._IncrementRevision
            End Get
            Set(ByVal Value As Boolean)
                Me._IncrementRevision = Value
                If Not TrackChanges Then Me._IncrementRevision_Original = Value
            End Set
        End Property
        Private _IncrementRevision As Boolean
        Private _IncrementRevision_Original As Boolean

        Public Property SendEmail() As Boolean
            Get
                Return Me._SendEmail
            End Get
            Set(ByVal Value As Boolean)
                Me._SendEmail = Value
                If Not TrackChanges Then Me._SendEmail_Original = Value
            End Set
        End Property
        Private _SendEmail As Boolean
        Private _SendEmail_Original As Boolean

        ''' <summary>
        ''' DefaultText may be Nothing; IsDefaultTextNull below tells Nothing apart from an empty
        ''' string, which the change check does not.
        ''' </summary>
        Public Property DefaultText() As String
            Get
                Return Me._DefaultText
            End Get
            Set(ByVal Value As String)
                Me._DefaultText = Value
                If Not TrackChanges Then Me._DefaultText_Original = Value
            End Set
        End Property
        Private _DefaultText As String
        Private _DefaultText_Original As String
        ''' <summary>
        ''' True only for Nothing; an empty string gives False. Because HasChangesEX treats Nothing
        ''' and "" as equal, this property can flip from True to False while the row still reports
        ''' no change.
        ''' </summary>
        Public ReadOnly Property IsDefaultTextNull() As Boolean
            Get
                Return (Me._DefaultText Is Nothing)
            End Get
        End Property

        Public Property Inactive() As Boolean
            Get
                Return Me._Inactive
            End Get
            Set(ByVal Value As Boolean)
                Me._Inactive = Value
                If Not TrackChanges Then Me._Inactive_Original = Value
            End Set
        End Property
        Private _Inactive As Boolean
        Private _Inactive_Original As Boolean

#End Region

    End Class

#End Region

#Region "ResolutionSponsorRow"

    ''' <summary>
    ''' Links a ResolutionID to a UserID with a Byte Sort position, and has no single key of its
    ''' own.
    ''' </summary>
    <Serializable()> _
    Public Class ResolutionSponsorRow
        Inherits LiteRow

        Public Sub New()
        End Sub

        ''' <summary>
        ''' No key field exists, so no pool value is taken; the three columns keep what the caller
        ''' assigned.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
        End Sub

        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                ' Returns 0 for every sponsor row, since Nothing converted to Long is 0.
                Return Nothing
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                Return ""
            End Get
        End Property

        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If _ResolutionID <> _ResolutionID_Original Then Return True
                If _UserID <> _UserID_Original Then Return True
                ' Sort is part of the check, so moving a row from Sort 1 to Sort 2 marks it
                ' changed even when the user stays the same.
                If _Sort <> _Sort_Original Then Return True
                Return False
            End Get
        End Property

        Public Overrides Sub AcceptChanges()
            _ResolutionID_Original = _ResolutionID
            _UserID_Original = _UserID
            _Sort_Original = _Sort
        End Sub


#Region "Properties"

        Public Property ResolutionID() As Integer
            Get
                Return Me._ResolutionID
            End Get
            Set(ByVal Value As Integer)
                Me._ResolutionID = Value
                If Not TrackChanges Then Me._ResolutionID_Original = Value
            End Set
        End Property
        Private _ResolutionID As Integer
        Private _ResolutionID_Original As Integer

        Public Property UserID() As Integer
            Get
                Return Me._UserID
            End Get
            Set(ByVal Value As Integer)
                Me._UserID = Value
                If Not TrackChanges Then Me._UserID_Original = Value
            End Set
        End Property
        Private _UserID As Integer
        Private _UserID_Original As Integer

        ''' <summary>
        ''' Byte limits Sort to values from 0 to 255.
        ''' </summary>
        Public Property Sort() As Byte
            Get
                Return Me._Sort
            End Get
            Set(ByVal Value As Byte)
                Me._Sort = Value
                If Not TrackChanges Then Me._Sort_Original = Value
            End Set
        End Property
        Private _Sort As Byte
        Private _Sort_Original As Byte

#End Region

    End Class

#End Region

#Region "ResolutionStatusRow"

    ''' <summary>
    ''' Represents a status with a Byte key, a name, a Byte Sort and a Final flag.
    ''' </summary>
    <Serializable()> _
    Public Class ResolutionStatusRow
        Inherits LiteRow

        Public Sub New()
        End Sub

        ''' <summary>
        ''' CByte narrows the pool's result to the Byte key. A result below 0 or above 255 makes
        ''' CByte throw an OverflowException before the assignment runs, so the ID and its original
        ''' stay as they were.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ResolutionStatusID = CByte(oPool.GetNextFreeNewRecordID(Of ResolutionStatusRow)())
        End Sub

        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                ' Byte widens to Long without loss; for example, key 3 is reported as 3.
                Return Me._ResolutionStatusID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                Return CStr(Me._ResolutionStatusID)
            End Get
        End Property

        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If _ResolutionStatusID <> _ResolutionStatusID_Original Then Return True
                ' Under Option Compare Binary, renaming "Open" to "open" while tracking is on is
                ' reported as a change.
                If _ResolutionStatusName <> _ResolutionStatusName_Original Then Return True
                If _Sort <> _Sort_Original Then Return True
                If _Final <> _Final_Original Then Return True
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Copies all four columns into their _Original fields, covering the same set HasChangesEX
        ''' checks.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            _ResolutionStatusID_Original = _ResolutionStatusID
            _ResolutionStatusName_Original = _ResolutionStatusName
            _Sort_Original = _Sort
            _Final_Original = _Final
        End Sub


#Region "Properties"

        Public Property ResolutionStatusID() As System.Byte
            Get
                Return Me._ResolutionStatusID
            End Get
            Set(ByVal Value As System.Byte)
                Me._ResolutionStatusID = Value
                If Not TrackChanges Then Me._ResolutionStatusID_Original = Value
            End Set
        End Property
        Private _ResolutionStatusID As System.Byte
        Private _ResolutionStatusID_Original As System.Byte

        Public Property ResolutionStatusName() As String
            Get
                Return Me._ResolutionStatusName
            End Get
            Set(ByVal Value As String)
                Me._ResolutionStatusName = Value
                If Not TrackChanges Then Me._ResolutionStatusName_Original = Value
            End Set
        End Property
        Private _ResolutionStatusName As String
        Private _ResolutionStatusName_Original As String

        Public Property Sort() As Byte
            Get
                Return Me._Sort
            End Get
            Set(ByVal Value As Byte)
                Me._Sort = Value
                If Not TrackChanges Then Me._Sort_Original = Value
            End Set
        End Property
        Private _Sort As Byte
        Private _Sort_Original As Byte

        Public Property Final() As Boolean
            Get
                Return Me._Final
            End Get
            Set(ByVal Value As Boolean)
                Me._Final = Value
                If Not TrackChanges Then Me._Final_Original = Value
            End Set
        End Property
        Private _Final As Boolean
        Private _Final_Original As Boolean

#End Region

    End Class

#End Region

#Region "SavedViewRow"

    ''' <summary>
    ''' Represents a saved view with an Integer key. It stores Filters and Layout as strings, two
    ''' Byte type values, an optional DepartmentID, Created and Updated dates with the user IDs
    ''' beside them, and QuickLink and Inactive flags.
    ''' </summary>
    <Serializable()> _
    Public Class SavedViewRow
        Inherits LiteRow

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The new ID passes through the SavedViewID setter, so its original is updated only while
        ''' TrackChanges is False.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            SavedViewID = oPool.GetNextFreeNewRecordID(Of SavedViewRow)()
        End Sub

        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                Return Me._SavedViewID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                Return CStr(Me._SavedViewID)
            End Get
        End Property

        ''' <summary>
        ''' Filters and Layout are compared under Option Compare Binary. A change only in letter
        ''' case is reported, but one between Nothing and "" is not. Created and Updated are
        ''' compared exactly, so any new timestamp marks the row changed.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If _SavedViewID <> _SavedViewID_Original Then Return True
                If _ViewTypeID <> _ViewTypeID_Original Then Return True
                If _SavedViewName <> _SavedViewName_Original Then Return True
                If _Filters <> _Filters_Original Then Return True
                If _Layout <> _Layout_Original Then Return True
                If _VisibilityID <> _VisibilityID_Original Then Return True
                ' Nullable.Equals keeps a move from a department to none visible: 7 against
                ' Nothing gives False, so this line returns True. Plain <> would yield Nothing for
                ' that pair and the If would not fire.
                If Not Nullable.Equals(_DepartmentID, _DepartmentID_Original) Then Return True
                If _QuickLink <> _QuickLink_Original Then Return True
                If _Created <> _Created_Original Then Return True
                If _CreatedUserID <> _CreatedUserID_Original Then Return True
                If _Updated <> _Updated_Original Then Return True
                If _UpdatedUserID <> _UpdatedUserID_Original Then Return True
                If _Inactive <> _Inactive_Original Then Return True
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Copies all thirteen compared fields into their _Original fields. Any column added to
        ''' HasChangesEX also belongs here.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            _SavedViewID_Original = _SavedViewID
            _ViewTypeID_Original = _ViewTypeID
            _SavedViewName_Original = _SavedViewName
            _Filters_Original = _Filters
            _Layout_Original = _Layout
            _VisibilityID_Original = _VisibilityID
            _DepartmentID_Original = _DepartmentID
            _QuickLink_Original = _QuickLink
            _Created_Original = _Created
            _CreatedUserID_Original = _CreatedUserID
            _Updated_Original = _Updated
            _UpdatedUserID_Original = _UpdatedUserID
            _Inactive_Original = _Inactive
        End Sub


#Region "Properties"

        Public Property SavedViewID() As Integer
            Get
                Return Me._SavedViewID
            End Get
            Set(ByVal Value As Integer)
                Me._SavedViewID = Value
                If Not TrackChanges Then Me._SavedViewID_Original = Value
            End Set
        End Property
        Private _SavedViewID As Integer
        Private _SavedViewID_Original As Integer

        ''' <summary>
        ''' A Byte, so ViewTypeID ranges from 0 to 255.
        ''' </summary>
        Public Property ViewTypeID() As System.Byte
            Get
                Return Me._ViewTypeID
            End Get
            Set(ByVal Value As System.Byte)
                Me._ViewTypeID = Value
                If Not TrackChanges Then Me._ViewTypeID_Original = Value
            End Set
        End Property
        Private _ViewTypeID As System.Byte
        Private _ViewTypeID_Original As System.Byte

        Public Property SavedViewName() As String
            Get
                Return Me._SavedViewName
            End Get
            Set(ByVal Value As String)
                Me._SavedViewName = Value
                If Not TrackChanges Then Me._SavedViewName_Original = Value
            End Set
        End Property
        Private _SavedViewName As String
        Private _SavedViewName_Original As String

        Public Property Filters() As String
            Get
                Return Me._Filters
            End Get
            Set(ByVal Value As String)
                Me._Filters = Value
                If Not TrackChanges Then Me._Filters_Original = Value
            End Set
        End Property
        Private _Filters As String
        Private _Filters_Original As String

        Public Property Layout() As String
            Get
                Return Me._Layout
            End Get
            Set(ByVal Value As String)
                Me._Layout = Value
                If Not TrackChanges Then Me._Layout_Original = Value
            End Set
        End Property
        Private _Layout As String
        Private _Layout_Original As String

        Public Property VisibilityID() As System.Byte
            Get
                Return Me._VisibilityID
            End Get
            Set(ByVal Value As System.Byte)
                Me._VisibilityID = Value
                If Not TrackChanges Then Me._VisibilityID_Original = Value
            End Set
        End Property
        Private _VisibilityID As System.Byte
        Private _VisibilityID_Original As System.Byte

        Public Property DepartmentID() As System.Nullable(Of Int32)
            Get
                Return Me._DepartmentID
            End Get
            Set(ByVal Value As System.Nullable(Of Int32))
                Me._DepartmentID = Value
                If Not TrackChanges Then Me._DepartmentID_Original = Value
            End Set
        End Property
        Private _DepartmentID As System.Nullable(Of Int32)
        Private _DepartmentID_Original As System.Nullable(Of Int32)
        ''' <summary>
        ''' True only when DepartmentID holds no value.
        ''' </summary>
        Public ReadOnly Property IsDepartmentIDNull() As Boolean
            Get
                Return (Me._DepartmentID Is Nothing)
            End Get
        End Property

        Public Property QuickLink() As Boolean
            Get
                Return Me._QuickLink
            End Get
            Set(ByVal Value As Boolean)
                Me._QuickLink = Value
                If Not TrackChanges Then Me._QuickLink_Original = Value
            End Set
        End Property
        Private _QuickLink As Boolean
        Private _QuickLink_Original As Boolean

        ''' <summary>
        ''' An unset Date is Date.MinValue in both the current and the original field, so a row
        ''' whose dates were never assigned reports no date change.
        ''' </summary>
        Public Property Created() As Date
            Get
                Return Me._Created
            End Get
            Set(ByVal Value As Date)
                Me._Created = Value
                If Not TrackChanges Then Me._Created_Original = Value
            End Set
        End Property
        Private _Created As Date
        Private _Created_Original As Date

        Public Property CreatedUserID() As Integer
            Get
                Return Me._CreatedUserID
            End Get
            Set(ByVal Value As Integer)
                Me._CreatedUserID = Value
                If Not TrackChanges Then Me._CreatedUserID_Original = Value
            End Set
        End Property
        Private _CreatedUserID As Integer
        Private _CreatedUserID_Original As Integer

        ''' <summary>
        ''' Setting Updated to a new time while tracking is on makes HasChangesEX return True even
        ''' if nothing else moved.
        ''' </summary>
        Public Property Updated() As Date
            Get
                Return Me._Updated
            End Get
            Set(ByVal Value As Date)
                Me._Updated = Value
                If Not TrackChanges Then Me._Updated_Original = Value
            End Set
        End Property
        Private _Updated As Date
        Private _Updated_Original As Date

        Public Property UpdatedUserID() As Integer
            Get
                Return Me._UpdatedUserID
            End Get
            Set(ByVal Value As Integer)
                Me._UpdatedUserID = Value
                If Not TrackChanges Then Me._UpdatedUserID_Original = Value
            End Set
        End Property
        Private _UpdatedUserID As Integer
        Private _UpdatedUserID_Original As Integer

        Public Property Inactive() As Boolean
            Get
                Return Me._Inactive
            End Get
            Set(ByVal Value As Boolean)
                Me._Inactive = Value
                If Not TrackChanges Then Me._Inactive_Original = Value
            End Set
        End Property
        Private _Inactive As Boolean
        Private _Inactive_Original As Boolean

#End Region

    End Class

#End Region

#Region "SearchDataRow"

    ''' <summary>
    ''' Holds one search entry with a Long key, a Byte SearchTypeID, a Long value exposed through
    ''' the _ID property, and optional SearchText.
    ''' </summary>
    <Serializable()> _
    Public Class SearchDataRow
        Inherits LiteRow

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Assigned through the SearchDataID setter, so the original follows the new key only while
        ''' TrackChanges is False.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            SearchDataID = oPool.GetNextFreeNewRecordID(Of SearchDataRow)()
        End Sub

        ''' <summary>
        ''' The key is already Long, so it is returned unchanged.
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                Return Me._SearchDataID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                Return CStr(Me._SearchDataID)
            End Get
        End Property

        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If _SearchDataID <> _SearchDataID_Original Then Return True
                If _SearchTypeID <> _SearchTypeID_Original Then Return True
                ' mID is the field behind the _ID property and is compared like any other column.
                If mID <> mID_Original Then Return True
                ' SearchText is compared ordinally, so a case-only edit is reported, while a move
                ' between Nothing and "" is not.
                If _SearchText <> _SearchText_Original Then Return True
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Copies all four fields, including mID, into their _Original fields.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            _SearchDataID_Original = _SearchDataID
            _SearchTypeID_Original = _SearchTypeID
            mID_Original = mID
            _SearchText_Original = _SearchText
        End Sub


#Region "Properties"

        Public Property SearchDataID() As Long
            Get
                Return Me._SearchDataID
            End Get
            Set(ByVal Value As Long)
                Me._SearchDataID = Value
                If Not TrackChanges Then Me._SearchDataID_Original = Value
            End Set
        End Property
        Private _SearchDataID As Long
        Private _SearchDataID_Original As Long

        Public Property SearchTypeID() As System.Byte
            Get
                Return Me._SearchTypeID
            End Get
            Set(ByVal Value As System.Byte)
                Me._SearchTypeID = Value
                If Not TrackChanges Then Me._SearchTypeID_Original = Value
            End Set
        End Property
        Private _SearchTypeID As System.Byte
        Private _SearchTypeID_Original As System.Byte

        ''' <summary>
        ''' A public property whose name starts with an underscore. It writes mID and, while
        ''' TrackChanges is False, mID_Original.
        ''' </summary>
        Public Property _ID() As Long
            Get
                Return Me.mID
            End Get
            Set(ByVal Value As Long)
                Me.mID = Value
                If Not TrackChanges Then Me.mID_Original = Value
            End Set
        End Property
        Private mID As Long
        Private mID_Original As Long

        Public Property SearchText() As String
            Get
                Return Me._SearchText
            End Get
            Set(ByVal Value As String)
                Me._SearchText = Value
                If Not TrackChanges Then Me._SearchText_Original = Value
            End Set
        End Property
        Private _SearchText As String
        Private _SearchText_Original As String
        ''' <summary>
        ''' True only for Nothing, so an empty SearchText gives False even though the change check
        ''' treats the two alike.
        ''' </summary>
        Public ReadOnly Property IsSearchTextNull() As Boolean
            Get
                Return (Me._SearchText Is Nothing)
            End Get
        End Property

#End Region

    End Class

#End Region

#Region "Enumerations"

#End Region

#Region "Framework Classes"

#Region "ResolutionData datasets"

#End Region

#End Region

#End Region

End Namespace
