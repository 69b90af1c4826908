' Picks which stored media URL to hand a viewer. MediaURLAny prefers the MP4 URL and falls back to
' MediaURL; MediaURLForViewing branches on FileFormat and otherwise defers to MediaURLAny.
Option Compare Text

Imports Newtonsoft.Json

Namespace Model.Abstraction
Public Class MediaURLInfo
    Public Property FileFormat As String

    Public Property MediaURL As String

    Public Property MediaURLMP4 As String

    Public Property StreamURL As Object

    Public Property WasTranscoded As Boolean

    Public ReadOnly Property MediaURLAny As String
        Get
            If Not Util.IsNullOrEmpty(MediaURLMP4) Then
                Return MediaURLMP4
            ElseIf Not Util.IsNullOrEmpty(MediaURL) Then
                Return MediaURL
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public Function MediaURLForViewing(fCanViewWMV As Boolean) As String
        ' FileFormat must be set, since ToLower on Nothing fails. For ismv the MP4 URL is returned
        ' with no fallback, even when it is empty.
        Select Case FileFormat.ToLower
            Case "ismv"
                Return MediaURLMP4

            Case "wmv"

                'if your browser can view wmv, transcoded from wmv must exist and be loaded
                If fCanViewWMV Then
                    ' Here MediaURL takes priority over MP4: a wmv that is viewable and
                    ' transcoded, with MediaURL set, gives MediaURL even when MediaURLMP4 is also
                    ' filled.
                    If WasTranscoded AndAlso Not Util.IsNullOrEmpty(MediaURL) Then
                        Return MediaURL
                    Else
                        Return MediaURLAny
                    End If
                Else
                    Return MediaURLAny
                End If

            Case Else
                Return MediaURLAny
        End Select
    End Function

End Class
End Namespace
