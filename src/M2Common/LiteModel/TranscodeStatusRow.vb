' Holds a transcode status as a Byte ID and a name, each with an original snapshot. SetNewID draws
' the ID from the DataPool through the tracked setter, HasChangesEX compares the two pairs, and
' AcceptChanges copies the current values over the snapshots.
Option Compare Text

Namespace LiteModel
  <Serializable>
  Public Class TranscodeStatusRow
    Inherits LiteRow

    '----------------------------------------------------------------
    Public Sub New()
      MyBase.New()

    End Sub
    
    '----------------------------------------------------------------
    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
      ' The ID is a Byte, so the pool's value must lie from 0 to 255. With TrackChanges on, the
      ' assignment counts as a change.
      TranscodeStatusID = oPool.GetNextFreeNewRecordID(Of LiteModel.TranscodeStatusRow)()

    End Sub

    '----------------------------------------------------------------
    Public Overrides ReadOnly Property IDNumber() As Long
      Get
        Return mTranscodeStatusID

      End Get

    End Property

    '----------------------------------------------------------------
    Public Overrides ReadOnly Property IDString() As String
      Get
        ' CStr gives the digits, e.g. status 4 returns "4".
        Return CStr(mTranscodeStatusID)

      End Get

    End Property

    '----------------------------------------------------------------
    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
      Get
        ' The name compares under Option Compare Text, so case is ignored and Nothing equals "":
        ' "Done" to "DONE" returns False.
        If mTranscodeStatusID <> mTranscodeStatusID_Original Then
          Return True

        ElseIf mTranscodeStatusName <> mTranscodeStatusName_Original Then
          Return True

        Else
          Return False
        End If
      End Get
    End Property
    
    '----------------------------------------------------------------
    Public Overrides Sub AcceptChanges()
      ' Copies both current values to their snapshots, so the row reads as unchanged afterwards.
      mTranscodeStatusID_Original = mTranscodeStatusID
      mTranscodeStatusName_Original = mTranscodeStatusName

    End Sub

#Region " Field Definitions "
    
    '----------------------------------------------------------------
    Private mTranscodeStatusID As Byte
    Private mTranscodeStatusID_Original As Byte
    Public Property TranscodeStatusID() As Byte
      Get
        Return mTranscodeStatusID

      End Get
      Set(ByVal Value As Byte)
        mTranscodeStatusID = Value
        ' The snapshot follows the value only while TrackChanges is off, e.g. a status loaded as 2
        ' and then set to 3 under tracking keeps 2 as its snapshot.
        If Not (TrackChanges) Then
          mTranscodeStatusID_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mTranscodeStatusName As String
    Private mTranscodeStatusName_Original As String
    Public Property TranscodeStatusName() As String
      Get
        Return mTranscodeStatusName

      End Get
      Set(ByVal Value As String)
        mTranscodeStatusName = Value
        If Not (TrackChanges) Then
          mTranscodeStatusName_Original = Value
        End If
      End Set
    End Property

#End Region

  End Class

End Namespace
