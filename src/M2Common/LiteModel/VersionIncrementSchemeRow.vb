' Defines serializable row classes that keep each table column in two fields: a current value and
' a baseline value, so a row can tell whether it has been edited. Every property setter writes the
' current field, and while TrackChanges is off it also writes the baseline, so values loaded
' before tracking starts count as unchanged. HasChangesEX compares each current field with its
' baseline, and AcceptChanges copies current into baseline. The expected order is to load with
' tracking off, edit with tracking on, check for changes, then accept. SetNewID asks the shared
' DataPool for the next free ID of the row's own type and stores it in the key column, while
' IDNumber and IDString expose that key in the two forms the base class declares.
Option Compare Text
Option Strict Off
Imports System.ComponentModel

Namespace LiteModel

''' <summary>
''' Besides its names, the file format and three flags at the end, it holds groups of columns named
''' RefText1–3, RefLookup1–2, RefNum1–2, RefDate1–2 and RefMemo1–2. Each group has Use, Name and
''' Require columns, and the two date groups add a Time column. Serialization writes the _Original
''' fields along with the current ones, so a deserialized row keeps whatever pending changes it had.
''' </summary>
<Serializable()> _
Public Class DocumentTypeRow
	Inherits LiteRow

    #Region "Constructor"

    ''' <summary>
    ''' Every field starts at its type's default: strings Nothing, Booleans False and the ID 0.
    ''' Current and baseline start equal, so a freshly constructed row reports no column changes.
    ''' </summary>
    Public Sub New()

    End Sub

    #End Region

    #Region "Interface Methods"

	Public Overrides Sub SetNewID(ByVal oPool As DataPool)
		' Option Strict Off lets the pool's result be narrowed to Short implicitly, and a value
		' outside -32768 to 32767 fails at this conversion at run time. Assigning through the
		' property rather than the field means the baseline takes the new ID too when tracking is
		' off; with tracking on, the new ID counts as a change.
		Me.DocumentTypeID = oPool.GetNextFreeNewRecordID(Of DocumentTypeRow)()
	End Sub

    #End Region

    #Region "Interface Properties"

	Public Overrides ReadOnly Property IDNumber() As Long
		Get
			' The Short key widens to Long without loss.
			Return Me.mDocumentTypeID
		End Get
	End Property

	Public Overrides ReadOnly Property IDString() As String
		Get
			' The Short key is converted to its decimal text implicitly, so ID 12 gives "12".
			Return Me.mDocumentTypeID
		End Get
	End Property

    #End Region

    #Region "Change management"

	''' <summary>
	''' Checks columns in declaration order and returns True at the first current value that differs
	''' from its baseline. The result reflects values, not edits: setting Inactive to True and back
	''' to False with tracking on still gives False. Any column added to the class must be added
	''' both here and in AcceptChanges, or its edits go unreported or are never re-baselined.
	''' </summary>
	Protected Overrides ReadOnly Property HasChangesEX() As Boolean
		Get
			If Me.mDocumentTypeID <> Me.mDocumentTypeID_Original Then Return True
			' Under Option Compare Text this string comparison ignores case, so changing "Invoice"
			' to "INVOICE" is not reported as a change. VB string comparison also treats Nothing
			' and "" as equal, so going from Nothing to "" is not a change either.
			If Me.mDocumentTypeName <> Me.mDocumentTypeName_Original Then Return True
			If Me.mPluralName <> Me.mPluralName_Original Then Return True
			If Me.mFileFormat <> Me.mFileFormat_Original Then Return True
			If Me.mMultipleFileFormats <> Me.mMultipleFileFormats_Original Then Return True
			' The Boolean comparisons below are exact; only the string columns get the
			' case-insensitive, Nothing-equals-empty treatment.
			If Me.mRefText1Use <> Me.mRefText1Use_Original Then Return True
			If Me.mRefText1Name <> Me.mRefText1Name_Original Then Return True
			If Me.mRefText1Require <> Me.mRefText1Require_Original Then Return True
			If Me.mRefText2Use <> Me.mRefText2Use_Original Then Return True
			If Me.mRefText2Name <> Me.mRefText2Name_Original Then Return True
			If Me.mRefText2Require <> Me.mRefText2Require_Original Then Return True
			If Me.mRefText3Use <> Me.mRefText3Use_Original Then Return True
			If Me.mRefText3Name <> Me.mRefText3Name_Original Then Return True
			If Me.mRefText3Require <> Me.mRefText3Require_Original Then Return True
			If Me.mRefLookup1Use <> Me.mRefLookup1Use_Original Then Return True
			If Me.mRefLookup1Name <> Me.mRefLookup1Name_Original Then Return True
			If Me.mRefLookup1Require <> Me.mRefLookup1Require_Original Then Return True
			If Me.mRefLookup2Use <> Me.mRefLookup2Use_Original Then Return True
			If Me.mRefLookup2Name <> Me.mRefLookup2Name_Original Then Return True
			If Me.mRefLookup2Require <> Me.mRefLookup2Require_Original Then Return True
			If Me.mRefNum1Use <> Me.mRefNum1Use_Original Then Return True
			If Me.mRefNum1Name <> Me.mRefNum1Name_Original Then Return True
			If Me.mRefNum1Require <> Me.mRefNum1Require_Original Then Return True
			If Me.mRefNum2Use <> Me.mRefNum2Use_Original Then Return True
			If Me.mRefNum2Name <> Me.mRefNum2Name_Original Then Return True
			If Me.mRefNum2Require <> Me.mRefNum2Require_Original Then Return True
			If Me.mRefDate1Use <> Me.mRefDate1Use_Original Then Return True
			If Me.mRefDate1Name <> Me.mRefDate1Name_Original Then Return True
			If Me.mRefDate1Require <> Me.mRefDate1Require_Original Then Return True
			If Me.mRefDate1Time <> Me.mRefDate1Time_Original Then Return True
			If Me.mRefDate2Use <> Me.mRefDate2Use_Original Then Return True
			If Me.mRefDate2Name <> Me.mRefDate2Name_Original Then Return True
			If Me.mRefDate2Require <> Me.mRefDate2Require_Original Then Return True
			If Me.mRefDate2Time <> Me.mRefDate2Time_Original Then Return True
			If Me.mRefMemo1Use <> Me.mRefMemo1Use_Original Then Return True
			If Me.mRefMemo1Name <> Me.mRefMemo1Name_Original Then Return True
			If Me.mRefMemo1Require <> Me.mRefMemo1Require_Original Then Return True
			If Me.mRefMemo2Use <> Me.mRefMemo2Use_Original Then Return True
			If Me.mRefMemo2Name <> Me.mRefMemo2Name_Original Then Return True
			If Me.mRefMemo2Require <> Me.mRefMemo2Require_Original Then Return True
			If Me.mPrivate <> Me.mPrivate_Original Then Return True
			If Me.mReadOnly <> Me.mReadOnly_Original Then Return True
			If Me.mInactive <> Me.mInactive_Original Then Return True
			Return False
		End Get
	End Property

	''' <summary>
	''' Copies every current value into its baseline, after which HasChangesEX returns False until
	''' the next tracked edit. The list must cover exactly the columns HasChangesEX checks.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		Me.mDocumentTypeID_Original = Me.mDocumentTypeID
		Me.mDocumentTypeName_Original = Me.mDocumentTypeName
		Me.mPluralName_Original = Me.mPluralName
		Me.mFileFormat_Original = Me.mFileFormat
		Me.mMultipleFileFormats_Original = Me.mMultipleFileFormats
		Me.mRefText1Use_Original = Me.mRefText1Use
		Me.mRefText1Name_Original = Me.mRefText1Name
		Me.mRefText1Require_Original = Me.mRefText1Require
		Me.mRefText2Use_Original = Me.mRefText2Use
		Me.mRefText2Name_Original = Me.mRefText2Name
		Me.mRefText2Require_Original = Me.mRefText2Require
		Me.mRefText3Use_Original = Me.mRefText3Use
		Me.mRefText3Name_Original = Me.mRefText3Name
		Me.mRefText3Require_Original = Me.mRefText3Require
		Me.mRefLookup1Use_Original = Me.mRefLookup1Use
		Me.mRefLookup1Name_Original = Me.mRefLookup1Name
		Me.mRefLookup1Require_Original = Me.mRefLookup1Require
		Me.mRefLookup2Use_Original = Me.mRefLookup2Use
		Me.mRefLookup2Name_Original = Me.mRefLookup2Name
		Me.mRefLookup2Require_Original = Me.mRefLookup2Require
		Me.mRefNum1Use_Original = Me.mRefNum1Use
		Me.mRefNum1Name_Original = Me.mRefNum1Name
		Me.mRefNum1Require_Original = Me.mRefNum1Require
		Me.mRefNum2Use_Original = Me.mRefNum2Use
		Me.mRefNum2Name_Original = Me.mRefNum2Name
		Me.mRefNum2Require_Original = Me.mRefNum2Require
		Me.mRefDate1Use_Original = Me.mRefDate1Use
		Me.mRefDate1Name_Original = Me.mRefDate1Name
		Me.mRefDate1Require_Original = Me.mRefDate1Require
		Me.mRefDate1Time_Original = Me.mRefDate1Time
		Me.mRefDate2Use_Original = Me.mRefDate2Use
		Me.mRefDate2Name_Original = Me.mRefDate2Name
		Me.mRefDate2Require_Original = Me.mRefDate2Require
		Me.mRefDate2Time_Original = Me.mRefDate2Time
		Me.mRefMemo1Use_Original = Me.mRefMemo1Use
		Me.mRefMemo1Name_Original = Me.mRefMemo1Name
		Me.mRefMemo1Require_Original = Me.mRefMemo1Require
		Me.mRefMemo2Use_Original = Me.mRefMemo2Use
		Me.mRefMemo2Name_Original = Me.mRefMemo2Name
		Me.mRefMemo2Require_Original = Me.mRefMemo2Require
		Me.mPrivate_Original = Me.mPrivate
		Me.mReadOnly_Original = Me.mReadOnly
		Me.mInactive_Original = Me.mInactive
	End Sub

    #End Region

    #Region "Column: DocumentTypeID"

	''' <summary>
	''' The current value and the baseline it is compared against; every column below repeats this
	''' pair pattern.
	''' </summary>
	Private mDocumentTypeID As Short
	Private mDocumentTypeID_Original As Short
	
	Public Property DocumentTypeID() As Short
		Get
			Return Me.mDocumentTypeID
		End Get
		Set(ByVal Value As Short)
			Me.mDocumentTypeID = Value
			' The current field is always written; the baseline moves with it only when tracking
			' is off, which is how loading a row avoids marking it as changed.
			If Not Me.TrackChanges Then
				Me.mDocumentTypeID_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: DocumentTypeName"

	Private mDocumentTypeName As String
	Private mDocumentTypeName_Original As String
	
	Public Property DocumentTypeName() As String
		Get
			Return Me.mDocumentTypeName
		End Get
		Set(ByVal Value As String)
			' Same pattern for a string column: with tracking on, assigning the same text in
			' different case leaves HasChangesEX False, because of Option Compare Text.
			Me.mDocumentTypeName = Value
			If Not Me.TrackChanges Then
				Me.mDocumentTypeName_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: PluralName"

	Private mPluralName As String
	Private mPluralName_Original As String
	
	Public Property PluralName() As String
		Get
			Return Me.mPluralName
		End Get
		Set(ByVal Value As String)
			Me.mPluralName = Value
			If Not Me.TrackChanges Then
				Me.mPluralName_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: FileFormat"

	Private mFileFormat As String
	Private mFileFormat_Original As String
	
	Public Property FileFormat() As String
		Get
			Return Me.mFileFormat
		End Get
		Set(ByVal Value As String)
			Me.mFileFormat = Value
			If Not Me.TrackChanges Then
				Me.mFileFormat_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: MultipleFileFormats"

	Private mMultipleFileFormats As Boolean
	Private mMultipleFileFormats_Original As Boolean
	
	Public Property MultipleFileFormats() As Boolean
		Get
			Return Me.mMultipleFileFormats
		End Get
		Set(ByVal Value As Boolean)
			Me.mMultipleFileFormats = Value
			If Not Me.TrackChanges Then
				Me.mMultipleFileFormats_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefText1Use"

	Private mRefText1Use As Boolean
	Private mRefText1Use_Original As Boolean
	
	Public Property RefText1Use() As Boolean
		Get
			Return Me.mRefText1Use
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefText1Use = Value
			If Not Me.TrackChanges Then
				Me.mRefText1Use_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefText1Name"

	Private mRefText1Name As String
	Private mRefText1Name_Original As String
	
	Public Property RefText1Name() As String
		Get
			Return Me.mRefText1Name
		End Get
		Set(ByVal Value As String)
			Me.mRefText1Name = Value
			If Not Me.TrackChanges Then
				Me.mRefText1Name_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefText1Require"

	Private mRefText1Require As Boolean
	Private mRefText1Require_Original As Boolean
	
	Public Property RefText1Require() As Boolean
		Get
			Return Me.mRefText1Require
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefText1Require = Value
			If Not Me.TrackChanges Then
				Me.mRefText1Require_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefText2Use"

	Private mRefText2Use As Boolean
	Private mRefText2Use_Original As Boolean
	
	Public Property RefText2Use() As Boolean
		Get
			Return Me.mRefText2Use
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefText2Use = Value
			If Not Me.TrackChanges Then
				Me.mRefText2Use_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefText2Name"

	Private mRefText2Name As String
	Private mRefText2Name_Original As String
	
	Public Property RefText2Name() As String
		Get
			Return Me.mRefText2Name
		End Get
		Set(ByVal Value As String)
			Me.mRefText2Name = Value
			If Not Me.TrackChanges Then
				Me.mRefText2Name_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefText2Require"

	Private mRefText2Require As Boolean
	Private mRefText2Require_Original As Boolean
	
	Public Property RefText2Require() As Boolean
		Get
			Return Me.mRefText2Require
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefText2Require = Value
			If Not Me.TrackChanges Then
				Me.mRefText2Require_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefText3Use"

	Private mRefText3Use As Boolean
	Private mRefText3Use_Original As Boolean
	
	Public Property RefText3Use() As Boolean
		Get
			Return Me.mRefText3Use
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefText3Use = Value
			If Not Me.TrackChanges Then
				Me.mRefText3Use_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefText3Name"

	Private mRefText3Name As String
	Private mRefText3Name_Original As String
	
	Public Property RefText3Name() As String
		Get
			Return Me.mRefText3Name
		End Get
		Set(ByVal Value As String)
			Me.mRefText3Name = Value
			If Not Me.TrackChanges Then
				Me.mRefText3Name_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefText3Require"

	Private mRefText3Require As Boolean
	Private mRefText3Require_Original As Boolean
	
	Public Property RefText3Require() As Boolean
		Get
			Return Me.mRefText3Require
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefText3Require = Value
			If Not Me.TrackChanges Then
				Me.mRefText3Require_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefLookup1Use"

	Private mRefLookup1Use As Boolean
	Private mRefLookup1Use_Original As Boolean
	
	Public Property RefLookup1Use() As Boolean
		Get
			Return Me.mRefLookup1Use
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefLookup1Use = Value
			If Not Me.TrackChanges Then
				Me.mRefLookup1Use_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefLookup1Name"

	Private mRefLookup1Name As String
	Private mRefLookup1Name_Original As String
	
	Public Property RefLookup1Name() As String
		Get
			Return Me.mRefLookup1Name
		End Get
		Set(ByVal Value As String)
			Me.mRefLookup1Name = Value
			If Not Me.TrackChanges Then
				Me.mRefLookup1Name_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefLookup1Require"

	Private mRefLookup1Require As Boolean
	Private mRefLookup1Require_Original As Boolean
	
	Public Property RefLookup1Require() As Boolean
		Get
			Return Me.mRefLookup1Require
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefLookup1Require = Value
			If Not Me.TrackChanges Then
				Me.mRefLookup1Require_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefLookup2Use"

	Private mRefLookup2Use As Boolean
	Private mRefLookup2Use_Original As Boolean
	
	Public Property RefLookup2Use() As Boolean
		Get
			Return Me.mRefLookup2Use
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefLookup2Use = Value
			If Not Me.TrackChanges Then
				Me.mRefLookup2Use_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefLookup2Name"

	Private mRefLookup2Name As String
	Private mRefLookup2Name_Original As String
	
	Public Property RefLookup2Name() As String
		Get
			Return Me.mRefLookup2Name
		End Get
		Set(ByVal Value As String)
			Me.mRefLookup2Name = Value
			If Not Me.TrackChanges Then
				Me.mRefLookup2Name_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefLookup2Require"

	Private mRefLookup2Require As Boolean
	Private mRefLookup2Require_Original As Boolean
	
	Public Property RefLookup2Require() As Boolean
		Get
			Return Me.mRefLookup2Require
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefLookup2Require = Value
			If Not Me.TrackChanges Then
				Me.mRefLookup2Require_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefNum1Use"

	Private mRefNum1Use As Boolean
	Private mRefNum1Use_Original As Boolean
	
	Public Property RefNum1Use() As Boolean
		Get
			Return Me.mRefNum1Use
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefNum1Use = Value
			If Not Me.TrackChanges Then
				Me.mRefNum1Use_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefNum1Name"

	Private mRefNum1Name As String
	Private mRefNum1Name_Original As String
	
	Public Property RefNum1Name() As String
		Get
			Return Me.mRefNum1Name
		End Get
		Set(ByVal Value As String)
			Me.mRefNum1Name = Value
			If Not Me.TrackChanges Then
				Me.mRefNum1Name_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefNum1Require"

	Private mRefNum1Require As Boolean
	Private mRefNum1Require_Original As Boolean
	
	Public Property RefNum1Require() As Boolean
		Get
			Return Me.mRefNum1Require
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefNum1Require = Value
			If Not Me.TrackChanges Then
				Me.mRefNum1Require_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefNum2Use"

	Private mRefNum2Use As Boolean
	Private mRefNum2Use_Original As Boolean
	
	Public Property RefNum2Use() As Boolean
		Get
			Return Me.mRefNum2Use
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefNum2Use = Value
			If Not Me.TrackChanges Then
				Me.mRefNum2Use_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefNum2Name"

	Private mRefNum2Name As String
	Private mRefNum2Name_Original As String
	
	Public Property RefNum2Name() As String
		Get
			Return Me.mRefNum2Name
		End Get
		Set(ByVal Value As String)
			Me.mRefNum2Name = Value
			If Not Me.TrackChanges Then
				Me.mRefNum2Name_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefNum2Require"

	Private mRefNum2Require As Boolean
	Private mRefNum2Require_Original As Boolean
	
	Public Property RefNum2Require() As Boolean
		Get
			Return Me.mRefNum2Require
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefNum2Require = Value
			If Not Me.TrackChanges Then
				Me.mRefNum2Require_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefDate1Use"

	Private mRefDate1Use As Boolean
	Private mRefDate1Use_Original As Boolean
	
	Public Property RefDate1Use() As Boolean
		Get
			Return Me.mRefDate1Use
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefDate1Use = Value
			If Not Me.TrackChanges Then
				Me.mRefDate1Use_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefDate1Name"

	Private mRefDate1Name As String
	Private mRefDate1Name_Original As String
	
	Public Property RefDate1Name() As String
		Get
			Return Me.mRefDate1Name
		End Get
		Set(ByVal Value As String)
			Me.mRefDate1Name = Value
			If Not Me.TrackChanges Then
				Me.mRefDate1Name_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefDate1Require"

	Private mRefDate1Require As Boolean
	Private mRefDate1Require_Original As Boolean
	
	Public Property RefDate1Require() As Boolean
		Get
			Return Me.mRefDate1Require
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefDate1Require = Value
			If Not Me.TrackChanges Then
				Me.mRefDate1Require_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefDate1Time"

	''' <summary>
	''' The two date groups carry this extra flag, and HasChangesEX and AcceptChanges both include
	''' it alongside each group's Use, Name and Require columns.
	''' </summary>
	Private mRefDate1Time As Boolean
	Private mRefDate1Time_Original As Boolean
	
	Public Property RefDate1Time() As Boolean
		Get
			Return Me.mRefDate1Time
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefDate1Time = Value
			If Not Me.TrackChanges Then
				Me.mRefDate1Time_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefDate2Use"

	Private mRefDate2Use As Boolean
	Private mRefDate2Use_Original As Boolean
	
	Public Property RefDate2Use() As Boolean
		Get
			Return Me.mRefDate2Use
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefDate2Use = Value
			If Not Me.TrackChanges Then
				Me.mRefDate2Use_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefDate2Name"

	Private mRefDate2Name As String
	Private mRefDate2Name_Original As String
	
	Public Property RefDate2Name() As String
		Get
			Return Me.mRefDate2Name
		End Get
		Set(ByVal Value As String)
			Me.mRefDate2Name = Value
			If Not Me.TrackChanges Then
				Me.mRefDate2Name_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefDate2Require"

	Private mRefDate2Require As Boolean
	Private mRefDate2Require_Original As Boolean
	
	Public Property RefDate2Require() As Boolean
		Get
			Return Me.mRefDate2Require
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefDate2Require = Value
			If Not Me.TrackChanges Then
				Me.mRefDate2Require_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefDate2Time"

	Private mRefDate2Time As Boolean
	Private mRefDate2Time_Original As Boolean
	
	Public Property RefDate2Time() As Boolean
		Get
			Return Me.mRefDate2Time
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefDate2Time = Value
			If Not Me.TrackChanges Then
				Me.mRefDate2Time_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefMemo1Use"

	Private mRefMemo1Use As Boolean
	Private mRefMemo1Use_Original As Boolean
	
	Public Property RefMemo1Use() As Boolean
		Get
			Return Me.mRefMemo1Use
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefMemo1Use = Value
			If Not Me.TrackChanges Then
				Me.mRefMemo1Use_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefMemo1Name"

	Private mRefMemo1Name As String
	Private mRefMemo1Name_Original As String
	
	Public Property RefMemo1Name() As String
		Get
			Return Me.mRefMemo1Name
		End Get
		Set(ByVal Value As String)
			Me.mRefMemo1Name = Value
			If Not Me.TrackChanges Then
				Me.mRefMemo1Name_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefMemo1Require"

	Private mRefMemo1Require As Boolean
	Private mRefMemo1Require_Original As Boolean
	
	Public Property RefMemo1Require() As Boolean
		Get
			Return Me.mRefMemo1Require
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefMemo1Require = Value
			If Not Me.TrackChanges Then
				Me.mRefMemo1Require_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefMemo2Use"

	Private mRefMemo2Use As Boolean
	Private mRefMemo2Use_Original As Boolean
	
	Public Property RefMemo2Use() As Boolean
		Get
			Return Me.mRefMemo2Use
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefMemo2Use = Value
			If Not Me.TrackChanges Then
				Me.mRefMemo2Use_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefMemo2Name"

	Private mRefMemo2Name As String
	Private mRefMemo2Name_Original As String
	
	Public Property RefMemo2Name() As String
		Get
			Return Me.mRefMemo2Name
		End Get
		Set(ByVal Value As String)
			Me.mRefMemo2Name = Value
			If Not Me.TrackChanges Then
				Me.mRefMemo2Name_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: RefMemo2Require"

	Private mRefMemo2Require As Boolean
	Private mRefMemo2Require_Original As Boolean
	
	Public Property RefMemo2Require() As Boolean
		Get
			Return Me.mRefMemo2Require
		End Get
		Set(ByVal Value As Boolean)
			Me.mRefMemo2Require = Value
			If Not Me.TrackChanges Then
				Me.mRefMemo2Require_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: Private"

	Private mPrivate As Boolean
	Private mPrivate_Original As Boolean
	
	''' <summary>
	''' Brackets escape the keyword Private so it can serve as the property name; the field behind
	''' it follows the usual pair pattern.
	''' </summary>
	Public Property [Private]() As Boolean
		Get
			Return Me.mPrivate
		End Get
		Set(ByVal Value As Boolean)
			Me.mPrivate = Value
			If Not Me.TrackChanges Then
				Me.mPrivate_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: ReadOnly"

	Private mReadOnly As Boolean
	Private mReadOnly_Original As Boolean
	
	''' <summary>
	''' Escaped the same way as Private, since ReadOnly is also a keyword.
	''' </summary>
	Public Property [ReadOnly]() As Boolean
		Get
			Return Me.mReadOnly
		End Get
		Set(ByVal Value As Boolean)
			Me.mReadOnly = Value
			If Not Me.TrackChanges Then
				Me.mReadOnly_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: Inactive"

	Private mInactive As Boolean
	Private mInactive_Original As Boolean
	
	Public Property Inactive() As Boolean
		Get
			Return Me.mInactive
		End Get
		Set(ByVal Value As Boolean)
			Me.mInactive = Value
			If Not Me.TrackChanges Then
				Me.mInactive_Original = Value
			End If
		End Set
	End Property
    #End Region

End Class

''' <summary>
''' Row keyed by text rather than a number: IDString returns the file format string and IDNumber is
''' fixed at 0.
''' </summary>
<Serializable()> _
Public Class FileFormatRow
	Inherits LiteRow

    #Region "Constructor"

    Public Sub New()

    End Sub

    #End Region

    #Region "Interface Methods"

	Public Overrides Sub SetNewID(ByVal oPool As DataPool)
		' Whatever the pool returns is converted implicitly to String and becomes the key, so the
		' key column holds the ID's text form after this call.
		Me.FileFormat = oPool.GetNextFreeNewRecordID(Of FileFormatRow)()
	End Sub

    #End Region

    #Region "Interface Properties"

	Public Overrides ReadOnly Property IDNumber() As Long
		Get
			' Always 0, so every FileFormatRow shares one numeric ID; anything that must tell
			' these rows apart has to use IDString.
			Return 0
		End Get
	End Property

	Public Overrides ReadOnly Property IDString() As String
		Get
			' The key itself is returned, so a row whose FileFormat is still Nothing returns
			' Nothing here.
			Return Me.mFileFormat
		End Get
	End Property

    #End Region

    #Region "Change management"

	Protected Overrides ReadOnly Property HasChangesEX() As Boolean
		Get
			' Because of Option Compare Text, "pdf" and "PDF" compare equal, so changing only the
			' case of the key or the name is not reported as a change.
			If Me.mFileFormat <> Me.mFileFormat_Original Then Return True
			If Me.mFileFormatName <> Me.mFileFormatName_Original Then Return True
			Return False
		End Get
	End Property

	''' <summary>
	''' Re-baselines both columns; after this, a key changed by SetNewID under tracking no longer
	''' counts as a change.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		Me.mFileFormat_Original = Me.mFileFormat
		Me.mFileFormatName_Original = Me.mFileFormatName
	End Sub

    #End Region

    #Region "Column: FileFormat"

	Private mFileFormat As String
	Private mFileFormat_Original As String
	
	Public Property FileFormat() As String
		Get
			Return Me.mFileFormat
		End Get
		Set(ByVal Value As String)
			Me.mFileFormat = Value
			If Not Me.TrackChanges Then
				Me.mFileFormat_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: FileFormatName"

	Private mFileFormatName As String
	Private mFileFormatName_Original As String
	
	Public Property FileFormatName() As String
		Get
			Return Me.mFileFormatName
		End Get
		Set(ByVal Value As String)
			Me.mFileFormatName = Value
			If Not Me.TrackChanges Then
				Me.mFileFormatName_Original = Value
			End If
		End Set
	End Property
    #End Region

End Class

''' <summary>
''' Two-column row with a Byte key and a name, using the same current/baseline pattern as the other
''' rows.
''' </summary>
<Serializable()> _
Public Class FlagStatusRow
	Inherits LiteRow

    #Region "Constructor"

    Public Sub New()

    End Sub

    #End Region

    #Region "Interface Methods"

	Public Overrides Sub SetNewID(ByVal oPool As DataPool)
		' Narrowed implicitly to Byte, so only IDs from 0 to 255 fit; a larger ID fails at this
		' conversion.
		Me.FlagStatusID = oPool.GetNextFreeNewRecordID(Of FlagStatusRow)()
	End Sub

    #End Region

    #Region "Interface Properties"

	Public Overrides ReadOnly Property IDNumber() As Long
		Get
			Return Me.mFlagStatusID
		End Get
	End Property

	Public Overrides ReadOnly Property IDString() As String
		Get
			' The Byte key becomes its decimal text, so FlagStatusID 3 gives "3".
			Return Me.mFlagStatusID
		End Get
	End Property

    #End Region

    #Region "Change management"

	Protected Overrides ReadOnly Property HasChangesEX() As Boolean
		Get
			' Numeric comparison of the key first, then the text comparison of the name, which
			' ignores case.
			If Me.mFlagStatusID <> Me.mFlagStatusID_Original Then Return True
			If Me.mFlagStatusName <> Me.mFlagStatusName_Original Then Return True
			Return False
		End Get
	End Property

	Public Overrides Sub AcceptChanges()
		Me.mFlagStatusID_Original = Me.mFlagStatusID
		Me.mFlagStatusName_Original = Me.mFlagStatusName
	End Sub

    #End Region

    #Region "Column: FlagStatusID"

	''' <summary>
	''' Byte range 0 to 255 caps how many distinct keys this row type can hold.
	''' </summary>
	Private mFlagStatusID As Byte
	Private mFlagStatusID_Original As Byte
	
	Public Property FlagStatusID() As Byte
		Get
			Return Me.mFlagStatusID
		End Get
		Set(ByVal Value As Byte)
			Me.mFlagStatusID = Value
			If Not Me.TrackChanges Then
				Me.mFlagStatusID_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: FlagStatusName"

	Private mFlagStatusName As String
	Private mFlagStatusName_Original As String
	
	Public Property FlagStatusName() As String
		Get
			Return Me.mFlagStatusName
		End Get
		Set(ByVal Value As String)
			Me.mFlagStatusName = Value
			If Not Me.TrackChanges Then
				Me.mFlagStatusName_Original = Value
			End If
		End Set
	End Property
    #End Region

End Class

''' <summary>
''' Two-column row with an Integer key and a name.
''' </summary>
<Serializable()> _
Public Class FullNumResetPolicyRow
	Inherits LiteRow

    #Region "Constructor"

    Public Sub New()

    End Sub

    #End Region

    #Region "Interface Methods"

	Public Overrides Sub SetNewID(ByVal oPool As DataPool)
		' Narrowed implicitly to Integer; an ID beyond the Integer range fails at the conversion.
		Me.FullNumResetPolicyID = oPool.GetNextFreeNewRecordID(Of FullNumResetPolicyRow)()
	End Sub

    #End Region

    #Region "Interface Properties"

	Public Overrides ReadOnly Property IDNumber() As Long
		Get
			' The Integer key widens to Long without loss.
			Return Me.mFullNumResetPolicyID
		End Get
	End Property

	Public Overrides ReadOnly Property IDString() As String
		Get
			' Converted implicitly to decimal text, as in the other numeric-keyed rows.
			Return Me.mFullNumResetPolicyID
		End Get
	End Property

    #End Region

    #Region "Change management"

	Protected Overrides ReadOnly Property HasChangesEX() As Boolean
		Get
			If Me.mFullNumResetPolicyID <> Me.mFullNumResetPolicyID_Original Then Return True
			If Me.mFullNumResetPolicyName <> Me.mFullNumResetPolicyName_Original Then Return True
			Return False
		End Get
	End Property

	Public Overrides Sub AcceptChanges()
		Me.mFullNumResetPolicyID_Original = Me.mFullNumResetPolicyID
		Me.mFullNumResetPolicyName_Original = Me.mFullNumResetPolicyName
	End Sub

    #End Region

    #Region "Column: FullNumResetPolicyID"

	Private mFullNumResetPolicyID As Integer
	Private mFullNumResetPolicyID_Original As Integer
	
	Public Property FullNumResetPolicyID() As Integer
		Get
			Return Me.mFullNumResetPolicyID
		End Get
		Set(ByVal Value As Integer)
			Me.mFullNumResetPolicyID = Value
			If Not Me.TrackChanges Then
				Me.mFullNumResetPolicyID_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: FullNumResetPolicyName"

	Private mFullNumResetPolicyName As String
	Private mFullNumResetPolicyName_Original As String
	
	Public Property FullNumResetPolicyName() As String
		Get
			Return Me.mFullNumResetPolicyName
		End Get
		Set(ByVal Value As String)
			Me.mFullNumResetPolicyName = Value
			If Not Me.TrackChanges Then
				Me.mFullNumResetPolicyName_Original = Value
			End If
		End Set
	End Property
    #End Region

End Class

''' <summary>
''' Six columns; Description is the only one with a null test.
''' </summary>
<Serializable()> _
Public Class FunctionalCategoryRow
	Inherits LiteRow

    #Region "Constructor"

    Public Sub New()

    End Sub

    #End Region

    #Region "Interface Methods"

	Public Overrides Sub SetNewID(ByVal oPool As DataPool)
		' Stored through the property, so the baseline follows the new ID only when tracking is
		' off.
		Me.FunctionalCategoryID = oPool.GetNextFreeNewRecordID(Of FunctionalCategoryRow)()
	End Sub

    #End Region

    #Region "Interface Properties"

	Public Overrides ReadOnly Property IDNumber() As Long
		Get
			Return Me.mFunctionalCategoryID
		End Get
	End Property

	Public Overrides ReadOnly Property IDString() As String
		Get
			Return Me.mFunctionalCategoryID
		End Get
	End Property

    #End Region

    #Region "Change management"

	Protected Overrides ReadOnly Property HasChangesEX() As Boolean
		Get
			If Me.mFunctionalCategoryID <> Me.mFunctionalCategoryID_Original Then Return True
			If Me.mFunctionalCategoryName <> Me.mFunctionalCategoryName_Original Then Return True
			If Me.mVisibleAllDepartments <> Me.mVisibleAllDepartments_Original Then Return True
			If Me.mVisibleAllCategories <> Me.mVisibleAllCategories_Original Then Return True
			' Text comparison treats Nothing and "" as equal, while IsDescriptionNull tells them
			' apart.
			If Me.mDescription <> Me.mDescription_Original Then Return True
			If Me.mInactive <> Me.mInactive_Original Then Return True
			Return False
		End Get
	End Property

	''' <summary>
	''' Copies all six columns, mirroring the checks in HasChangesEX.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		Me.mFunctionalCategoryID_Original = Me.mFunctionalCategoryID
		Me.mFunctionalCategoryName_Original = Me.mFunctionalCategoryName
		Me.mVisibleAllDepartments_Original = Me.mVisibleAllDepartments
		Me.mVisibleAllCategories_Original = Me.mVisibleAllCategories
		Me.mDescription_Original = Me.mDescription
		Me.mInactive_Original = Me.mInactive
	End Sub

    #End Region

    #Region "Column: FunctionalCategoryID"

	Private mFunctionalCategoryID As Integer
	Private mFunctionalCategoryID_Original As Integer
	
	Public Property FunctionalCategoryID() As Integer
		Get
			Return Me.mFunctionalCategoryID
		End Get
		Set(ByVal Value As Integer)
			Me.mFunctionalCategoryID = Value
			If Not Me.TrackChanges Then
				Me.mFunctionalCategoryID_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: FunctionalCategoryName"

	Private mFunctionalCategoryName As String
	Private mFunctionalCategoryName_Original As String
	
	Public Property FunctionalCategoryName() As String
		Get
			Return Me.mFunctionalCategoryName
		End Get
		Set(ByVal Value As String)
			Me.mFunctionalCategoryName = Value
			If Not Me.TrackChanges Then
				Me.mFunctionalCategoryName_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: VisibleAllDepartments"

	Private mVisibleAllDepartments As Boolean
	Private mVisibleAllDepartments_Original As Boolean
	
	Public Property VisibleAllDepartments() As Boolean
		Get
			Return Me.mVisibleAllDepartments
		End Get
		Set(ByVal Value As Boolean)
			Me.mVisibleAllDepartments = Value
			If Not Me.TrackChanges Then
				Me.mVisibleAllDepartments_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: VisibleAllCategories"

	Private mVisibleAllCategories As Boolean
	Private mVisibleAllCategories_Original As Boolean
	
	Public Property VisibleAllCategories() As Boolean
		Get
			Return Me.mVisibleAllCategories
		End Get
		Set(ByVal Value As Boolean)
			Me.mVisibleAllCategories = Value
			If Not Me.TrackChanges Then
				Me.mVisibleAllCategories_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: Description"

	Private mDescription As String
	Private mDescription_Original As String
	
	Public Property Description() As String
		Get
			Return Me.mDescription
		End Get
		Set(ByVal Value As String)
			Me.mDescription = Value
			If Not Me.TrackChanges Then
				Me.mDescription_Original = Value
			End If
		End Set
	End Property
	''' <summary>
	''' Returns True only for Nothing; an empty string gives False. Because HasChangesEX treats
	''' Nothing and "" alike, switching between them changes this result without the row reporting a
	''' change.
	''' </summary>
	Public ReadOnly Property IsDescriptionNull() As Boolean
		Get
			Return Me.mDescription Is Nothing
		End Get
	End Property
    #End Region

    #Region "Column: Inactive"

	Private mInactive As Boolean
	Private mInactive_Original As Boolean
	
	Public Property Inactive() As Boolean
		Get
			Return Me.mInactive
		End Get
		Set(ByVal Value As Boolean)
			Me.mInactive = Value
			If Not Me.TrackChanges Then
				Me.mInactive_Original = Value
			End If
		End Set
	End Property
    #End Region

End Class

''' <summary>
''' Links a FunctionID with a DepartmentID and a CategoryID, either of which may have no value.
''' </summary>
<Serializable()> _
Public Class FunctionVisibilityRow
	Inherits LiteRow

    #Region "Constructor"

    Public Sub New()

    End Sub

    #End Region

    #Region "Interface Methods"

	Public Overrides Sub SetNewID(ByVal oPool As DataPool)
		' Narrowed implicitly to Integer, like the other Integer keys.
		Me.FunctionVisibilityID = oPool.GetNextFreeNewRecordID(Of FunctionVisibilityRow)()
	End Sub

    #End Region

    #Region "Interface Properties"

	Public Overrides ReadOnly Property IDNumber() As Long
		Get
			' Only the row's own key is exposed; FunctionID, DepartmentID and CategoryID play no
			' part in IDNumber or IDString.
			Return Me.mFunctionVisibilityID
		End Get
	End Property

	Public Overrides ReadOnly Property IDString() As String
		Get
			Return Me.mFunctionVisibilityID
		End Get
	End Property

    #End Region

    #Region "Change management"

	Protected Overrides ReadOnly Property HasChangesEX() As Boolean
		Get
			If Me.mFunctionVisibilityID <> Me.mFunctionVisibilityID_Original Then Return True
			If Me.mFunctionID <> Me.mFunctionID_Original Then Return True
			' Nullable.Equals is used because VB's <> on two nullable Integers yields Nothing when
			' either side has no value, and If treats Nothing as False. A change from no value to
			' 5, or from 5 to no value, would then go unseen. Nullable.Equals returns True for two
			' empty values or two equal values, and False otherwise.
			If Not System.Nullable.Equals(Me.mDepartmentID, Me.mDepartmentID_Original) Then Return True
			If Not System.Nullable.Equals(Me.mCategoryID, Me.mCategoryID_Original) Then Return True
			Return False
		End Get
	End Property

	Public Overrides Sub AcceptChanges()
		Me.mFunctionVisibilityID_Original = Me.mFunctionVisibilityID
		Me.mFunctionID_Original = Me.mFunctionID
		' Copies the nullable values as they are, including the no-value state, so an emptied
		' DepartmentID becomes the new baseline.
		Me.mDepartmentID_Original = Me.mDepartmentID
		Me.mCategoryID_Original = Me.mCategoryID
	End Sub

    #End Region

    #Region "Column: FunctionVisibilityID"

	Private mFunctionVisibilityID As Integer
	Private mFunctionVisibilityID_Original As Integer
	
	Public Property FunctionVisibilityID() As Integer
		Get
			Return Me.mFunctionVisibilityID
		End Get
		Set(ByVal Value As Integer)
			Me.mFunctionVisibilityID = Value
			If Not Me.TrackChanges Then
				Me.mFunctionVisibilityID_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: FunctionID"

	Private mFunctionID As Integer
	Private mFunctionID_Original As Integer
	
	Public Property FunctionID() As Integer
		Get
			Return Me.mFunctionID
		End Get
		Set(ByVal Value As Integer)
			Me.mFunctionID = Value
			If Not Me.TrackChanges Then
				Me.mFunctionID_Original = Value
			End If
		End Set
	End Property
    #End Region

    #Region "Column: DepartmentID"

	''' <summary>
	''' Has no value after construction, so a new row has no department and IsDepartmentIDNull
	''' returns True.
	''' </summary>
	Private mDepartmentID As System.Nullable(Of Integer)
	Private mDepartmentID_Original As System.Nullable(Of Integer)
	
	Public Property DepartmentID() As System.Nullable(Of Integer)
		Get
			Return Me.mDepartmentID
		End Get
		Set(ByVal Value As System.Nullable(Of Integer))
			' Assigning Nothing clears the value; with tracking on, that counts as a change when
			' the baseline held a number, thanks to the Nullable.Equals check.
			Me.mDepartmentID = Value
			If Not Me.TrackChanges Then
				Me.mDepartmentID_Original = Value
			End If
		End Set
	End Property
	''' <summary>
	''' Reading DepartmentID.Value while this is True throws, so callers test this first.
	''' </summary>
	Public ReadOnly Property IsDepartmentIDNull() As Boolean
		Get
			Return Not Me.mDepartmentID.HasValue
		End Get
	End Property
    #End Region

    #Region "Column: CategoryID"

	''' <summary>
	''' Same nullable pattern as DepartmentID, starting with no value.
	''' </summary>
	Private mCategoryID As System.Nullable(Of Integer)
	Private mCategoryID_Original As System.Nullable(Of Integer)
	
	Public Property CategoryID() As System.Nullable(Of Integer)
		Get
			Return Me.mCategoryID
		End Get
		Set(ByVal Value As System.Nullable(Of Integer))
			Me.mCategoryID = Value
			If Not Me.TrackChanges Then
				Me.mCategoryID_Original = Value
			End If
		End Set
	End Property
	''' <summary>
	''' True when CategoryID has no value; reading CategoryID.Value in that state throws.
	''' </summary>
	Public ReadOnly Property IsCategoryIDNull() As Boolean
		Get
			Return Not Me.mCategoryID.HasValue
		End Get
	End Property
    #End Region

End Class

End Namespace
