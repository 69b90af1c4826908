' The Windows call frmArchiveCD uses to find which drive letter is the burner's device.
Partial Class frmArchiveCD

    ''' <summary>Writes the device path(s) a DOS drive name ("D:") maps to; returns the characters written, 0 on failure.</summary>
    Private Declare Auto Function QueryDosDevice Lib "kernel32.dll" (ByVal lpDeviceName As String, ByVal lpTargetPath As String, ByVal ucchMax As Integer) As Integer

End Class
