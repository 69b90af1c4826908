' Holds RTF text, passed in directly or read from a file path, and keeps a displayable copy
' alongside the source. A fixed notice replaces the copy when the file read throws or the text
' exceeds 32,767,000 characters. SafeContents returns the copy passed through
' StandardUtil.TextToRTF, and NeededTrim reports whether the copy differs from the source.
Namespace GarnoDor.Controls
    Friend Class SafeRTF
        Private msRTFOriginal As String
        Private msRTFSafe As String

        Public ReadOnly Property SafeContents() As String
            Get
                Return MinuteTraq.MTCUtil.StandardUtil.TextToRTF(msRTFSafe)
            End Get
        End Property
        Public ReadOnly Property NeededTrim() As Boolean
            Get
                If M2Common.Util.Empty(msRTFOriginal) AndAlso M2Common.Util.Empty(msRTFSafe) Then
                    NeededTrim = False
                Else
                    ' For example, a 40,000,000-character source gets the notice, the lengths
                    ' differ, and the result is True. A failed file read leaves the source
                    ' Nothing, which also yields True here. A 500-character source is copied
                    ' whole, so the result is False.
                    NeededTrim = (M2Common.Util.Empty(msRTFOriginal)) OrElse (msRTFOriginal.Length <> msRTFSafe.Length)
                End If
            End Get
        End Property
        Public Sub New(ByVal sRTF As String, ByVal fFromFile As String)
            If fFromFile Then
                Try
                    msRTFOriginal = IO.File.ReadAllText(sRTF)
                Catch ex As Exception
                    ' The source is cleared and the same notice is used as for oversized text, so
                    ' any read exception is treated like an oversized file.
                    msRTFOriginal = Nothing
                    msRTFSafe = "<< This document is too large to display in this window. You must open this document in Word to see its contents. >>"
                    Exit Sub
                End Try
            Else
                msRTFOriginal = sRTF
            End If

            If msRTFOriginal.Length > (32767000) Then
                msRTFSafe = "<< This document is too large to display in this window. You must open this document in Word to see its contents. >>"
                Exit Sub
            End If

            msRTFSafe = msRTFOriginal
        End Sub
    End Class
End Namespace
