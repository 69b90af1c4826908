''' <summary>
''' Holds a named pair of millisecond counters, total and updating, which Reset sets back to zero
''' and Copy snapshots into a separate object.
''' </summary>
Public Class TimingInfo
    Public TotalMS As Long
    Public UpdatingMS As Long
    Public Name As String

    Public Sub New()

    End Sub

    Public Sub New(ByVal sName As String)
        Name = sName
    End Sub


    Public Sub Reset()
        TotalMS = 0
        UpdatingMS = 0
    End Sub

    Public Function Copy() As TimingInfo
        ' The function name serves as the return variable, so the assignments below fill in the
        ' object that is returned.
        Copy = New TimingInfo(Me.Name)
        Copy.TotalMS = Me.TotalMS
        Copy.UpdatingMS = Me.UpdatingMS
        Copy.Name = Me.Name
    End Function

End Class
