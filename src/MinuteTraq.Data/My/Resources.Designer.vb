Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    ''' <summary>
    ''' The project's resources: Blank, the empty Word document that new work files of the Word
    ''' formats start from (embedded as MinuteTraq.Blank.docx).
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Friend ReadOnly Property Blank() As Byte()
            Get
                Using oStream As Global.System.IO.Stream = GetType(Resources).Assembly.GetManifestResourceStream("MinuteTraq.Blank.docx")
                    Dim aData(CInt(oStream.Length) - 1) As Byte
                    Dim iRead As Integer = 0
                    While iRead < aData.Length
                        Dim n As Integer = oStream.Read(aData, iRead, aData.Length - iRead)
                        If n <= 0 Then Exit While
                        iRead += n
                    End While
                    Return aData
                End Using
            End Get
        End Property
    End Module
End Namespace
