''' <summary>
''' A file's format as the server's FileFormat table names it (the extension without its dot,
''' e.g. "pdf"), taken from the text Util.GetFileFormat gives.
''' </summary>
Public Structure DB_1_0_FileFormat
    Public ReadOnly Value As String

    Public Sub New(ByVal Value As String)
        Me.Value = Value
    End Sub

    Public Shared Widening Operator CType(ByVal Value As String) As DB_1_0_FileFormat
        Return New DB_1_0_FileFormat(Value)
    End Operator

    Public Overrides Function ToString() As String
        Return Value
    End Function
End Structure
