' Holds a terminology entry, made of an ID, a name, a singular value, a plural value and a
' description, each with an original snapshot for change tracking. Setters copy into the snapshot
' while TrackChanges is off. With it on, HasChangesEX compares each pair and AcceptChanges copies
' current values over the snapshots. SetNewID draws the Int32 ID from the DataPool through the
' tracked setter. Under Option Compare Text all four string comparisons ignore case, so a
' case-only change in wording is not reported.
Option Compare Text

Namespace LiteModel
  <Serializable>
  Public Class TerminologyRow
    Inherits LiteRow

    '----------------------------------------------------------------
    Public Sub New()
      MyBase.New()

    End Sub
    
    '----------------------------------------------------------------
    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
      ' Uses the setter, so a tracked row counts the new ID as an edit, while an untracked one
      ' takes it as baseline.
      TerminologyID = oPool.GetNextFreeNewRecordID(Of LiteModel.TerminologyRow)()

    End Sub

    '----------------------------------------------------------------
    Public Overrides ReadOnly Property IDNumber() As Long
      Get
        Return mTerminologyID

      End Get

    End Property

    '----------------------------------------------------------------
    Public Overrides ReadOnly Property IDString() As String
      Get
        ' CStr of the Int32 ID, e.g. 27 gives "27".
        Return CStr(mTerminologyID)

      End Get

    End Property

    '----------------------------------------------------------------
    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
      Get
        ' Returns True at the first differing pair. Each string test treats Nothing as "", so
        ' setting Description from Nothing to "" is not a change, and "Council" against "council"
        ' compares equal.
        If mTerminologyID <> mTerminologyID_Original Then
          Return True

        ElseIf mTerminologyName <> mTerminologyName_Original Then
          Return True

        ElseIf mValue <> mValue_Original Then
          Return True

        ElseIf mValuePlural <> mValuePlural_Original Then
          Return True

        ElseIf mDescription <> mDescription_Original Then
          Return True

        Else
          Return False
        End If
      End Get
    End Property
    
    '----------------------------------------------------------------
    Public Overrides Sub AcceptChanges()
      ' Copies all five current values to their snapshots, so HasChangesEX returns False until the
      ' next tracked edit.
      mTerminologyID_Original = mTerminologyID
      mTerminologyName_Original = mTerminologyName
      mValue_Original = mValue
      mValuePlural_Original = mValuePlural
      mDescription_Original = mDescription

    End Sub

#Region " Field Definitions "
    
    '----------------------------------------------------------------
    Private mTerminologyID As Int32
    Private mTerminologyID_Original As Int32
    Public Property TerminologyID() As Int32
      Get
        Return mTerminologyID

      End Get
      Set(ByVal Value As Int32)
        mTerminologyID = Value
        ' With TrackChanges off both copies take the value; with it on only the current one does,
        ' which is what HasChangesEX detects.
        If Not (TrackChanges) Then
          mTerminologyID_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mTerminologyName As String
    Private mTerminologyName_Original As String
    Public Property TerminologyName() As String
      Get
        Return mTerminologyName

      End Get
      Set(ByVal Value As String)
        mTerminologyName = Value
        If Not (TrackChanges) Then
          mTerminologyName_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mValue As String
    Private mValue_Original As String
    Public Property Value() As String
      Get
        Return mValue

      End Get
      Set(ByVal Value As String)
        ' Inside this setter the parameter named Value hides the Value property, so mValue and
        ' mValue_Original both receive the incoming string.
        mValue = Value
        If Not (TrackChanges) Then
          mValue_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mValuePlural As String
    Private mValuePlural_Original As String
    Public Property ValuePlural() As String
      Get
        Return mValuePlural

      End Get
      Set(ByVal Value As String)
        mValuePlural = Value
        If Not (TrackChanges) Then
          mValuePlural_Original = Value
        End If
      End Set
    End Property
    ''' <summary>
    ''' Tests for Nothing only, so an empty plural is not null here.
    ''' </summary>
    Public ReadOnly Property IsValuePluralNull() As Boolean
      Get
        Return (mValuePlural Is Nothing)

      End Get
    End Property
  
    '----------------------------------------------------------------
    Private mDescription As String
    Private mDescription_Original As String
    Public Property Description() As String
      Get
        Return mDescription

      End Get
      Set(ByVal Value As String)
        mDescription = Value
        If Not (TrackChanges) Then
          mDescription_Original = Value
        End If
      End Set
    End Property
  
#End Region

  End Class

End Namespace
