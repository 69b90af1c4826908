' Holds a transcript line type as a Byte ID and a name, each with an original snapshot for change
' tracking. SetNewID takes the ID from the DataPool through the tracked setter. HasChangesEX
' compares the two pairs, and AcceptChanges copies the current values over the snapshots, so later
' checks measure edits from that point.
Option Compare Text

Namespace LiteModel
  <Serializable>
  Public Class TranscriptLineTypeRow
    Inherits LiteRow

    '----------------------------------------------------------------
    Public Sub New()
      MyBase.New()

    End Sub
    
    '----------------------------------------------------------------
    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
      ' The ID is a Byte, so the pool's value must lie from 0 to 255. Going through the setter
      ' means a tracked row counts it as a change.
      TranscriptLineTypeID = oPool.GetNextFreeNewRecordID(Of LiteModel.TranscriptLineTypeRow)()

    End Sub

    '----------------------------------------------------------------
    Public Overrides ReadOnly Property IDNumber() As Long
      Get
        Return mTranscriptLineTypeID

      End Get

    End Property

    '----------------------------------------------------------------
    Public Overrides ReadOnly Property IDString() As String
      Get
        ' CStr gives the digits, e.g. type 3 returns "3".
        Return CStr(mTranscriptLineTypeID)

      End Get

    End Property

    '----------------------------------------------------------------
    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
      Get
        ' The name compares in binary mode, so a case-only rename is reported, and
        ' Nothing equals "".
        If mTranscriptLineTypeID <> mTranscriptLineTypeID_Original Then
          Return True

        ElseIf StrComp(mTranscriptLineTypeName, mTranscriptLineTypeName_Original, CompareMethod.Binary) <> 0 Then
          Return True

        Else
          Return False
        End If
      End Get
    End Property
    
    '----------------------------------------------------------------
    Public Overrides Sub AcceptChanges()
      ' Copies both current values to the snapshots, so the row reads as unchanged afterwards.
      mTranscriptLineTypeID_Original = mTranscriptLineTypeID
      mTranscriptLineTypeName_Original = mTranscriptLineTypeName

    End Sub

#Region " Field Definitions "
    
    '----------------------------------------------------------------
    Private mTranscriptLineTypeID As Byte
    Private mTranscriptLineTypeID_Original As Byte
    Public Property TranscriptLineTypeID() As Byte
      Get
        Return mTranscriptLineTypeID

      End Get
      Set(ByVal Value As Byte)
        mTranscriptLineTypeID = Value
        ' Outside tracking the snapshot is overwritten as well, which makes the loaded value the
        ' baseline.
        If Not (TrackChanges) Then
          mTranscriptLineTypeID_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mTranscriptLineTypeName As String
    Private mTranscriptLineTypeName_Original As String
    Public Property TranscriptLineTypeName() As String
      Get
        Return mTranscriptLineTypeName

      End Get
      Set(ByVal Value As String)
        mTranscriptLineTypeName = Value
        If Not (TrackChanges) Then
          mTranscriptLineTypeName_Original = Value
        End If
      End Set
    End Property

#End Region

  End Class

End Namespace
