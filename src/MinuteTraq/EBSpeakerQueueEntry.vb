Imports EBoardroom.Messages

''' <summary>
''' One speaker in the chair's speaker queue on the voter (frmEBVoter): place, portrait, name and
''' whether speaking. Pressing or releasing the mouse anywhere on it counts as on the entry, so
''' the voter can select and drag it.
''' </summary>
Public Class EBSpeakerQueueEntry

    Private Shared ReadOnly SelectedBackColor As Color = Color.FromArgb(204, 228, 247)
    Private Shared ReadOnly SpeakingBackColor As Color = Color.FromArgb(223, 240, 216)

    Private mSpeaker As EBSpeakerInQueue
    Private mfSelected As Boolean
    Private mfSpeaking As Boolean
    Private msPortraitPath As String

    Public Sub New()
        InitializeComponent()
        For Each oChild As Control In Controls
            AddHandler oChild.MouseDown, AddressOf Child_MouseDown
            AddHandler oChild.MouseUp, AddressOf Child_MouseUp
        Next
    End Sub

    Public ReadOnly Property Speaker As EBSpeakerInQueue
        Get
            Return mSpeaker
        End Get
    End Property

    Public ReadOnly Property UserName As String
        Get
            If mSpeaker Is Nothing Then Return String.Empty
            Return mSpeaker.UserName
        End Get
    End Property

    Public ReadOnly Property IsSelected As Boolean
        Get
            Return mfSelected
        End Get
    End Property

    ''' <summary>
    ''' Shows the speaker at a place in the queue; place 0 is the one speaking now. The portrait
    ''' is loaded only when its path changes; an empty path shows none.
    ''' </summary>
    Public Sub SetDisplay(ByVal iPlace As Integer, ByVal speaker As EBSpeakerInQueue, ByVal sPortraitPath As String, ByVal fSpeaking As Boolean)
        mSpeaker = speaker
        mfSpeaking = fSpeaking

        lblPlace.Text = If(iPlace > 0, iPlace.ToString(), String.Empty)
        lblName.Text = speaker.UserName
        If fSpeaking Then
            lblStatus.Text = "Speaking"
        ElseIf speaker.IsBoardMember Then
            lblStatus.Text = "Board member"
        Else
            lblStatus.Text = "Public speaker"
        End If

        If sPortraitPath <> msPortraitPath Then
            msPortraitPath = sPortraitPath
            Dim oOld As Image = pbPortrait.Image
            pbPortrait.Image = Nothing
            If oOld IsNot Nothing Then oOld.Dispose()
            If Not String.IsNullOrEmpty(sPortraitPath) AndAlso IO.File.Exists(sPortraitPath) Then
                ' Read through a copy so the cached file is not kept locked.
                Using oFile As Image = Image.FromFile(sPortraitPath)
                    pbPortrait.Image = New Bitmap(oFile)
                End Using
            End If
        End If

        RefreshColors()
    End Sub

    ''' <summary>
    ''' Selecting an entry deselects the other entries of the list.
    ''' </summary>
    Public Sub SetSelected(ByVal fSelected As Boolean, ByVal oEntries As List(Of EBSpeakerQueueEntry))
        If fSelected Then
            For Each oEntry In oEntries
                If oEntry IsNot Me AndAlso oEntry.IsSelected Then oEntry.SetSelected(False, oEntries)
            Next
        End If
        mfSelected = fSelected
        RefreshColors()
    End Sub

    Private Sub RefreshColors()
        If mfSelected Then
            BackColor = SelectedBackColor
        ElseIf mfSpeaking Then
            BackColor = SpeakingBackColor
        Else
            BackColor = Color.White
        End If
    End Sub

    Private Sub Child_MouseDown(sender As Object, e As MouseEventArgs)
        Dim pnt As Point = PointToClient(DirectCast(sender, Control).PointToScreen(e.Location))
        OnMouseDown(New MouseEventArgs(e.Button, e.Clicks, pnt.X, pnt.Y, e.Delta))
    End Sub

    Private Sub Child_MouseUp(sender As Object, e As MouseEventArgs)
        Dim pnt As Point = PointToClient(DirectCast(sender, Control).PointToScreen(e.Location))
        OnMouseUp(New MouseEventArgs(e.Button, e.Clicks, pnt.X, pnt.Y, e.Delta))
    End Sub

End Class
