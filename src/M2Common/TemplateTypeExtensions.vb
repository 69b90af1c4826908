' Helpers that read the prefix convention in template type names.
Imports System.Runtime.CompilerServices

Public Module TemplateTypeExtensions

    <Extension()>
    Public Function TemplateTypeNameNoPrefix(oTemplateType As DB_1_0.TemplateTypeRow) As String
        If oTemplateType Is Nothing Then Return String.Empty

        Dim vPrefixes() As String = {"New:", "Header:", "Insert:"}
        For Each sPrefix As String In vPrefixes
            ' The prefix test is case-sensitive. Only the first matching prefix is removed, and
            ' the rest is trimmed, so "New: Agenda" gives "Agenda".
            If oTemplateType.TemplateTypeName.StartsWith(sPrefix) Then
                Return oTemplateType.TemplateTypeName.Substring(sPrefix.Length).Trim()
            End If
        Next
        Return oTemplateType.TemplateTypeName
    End Function

    <Extension()>
    Public Function IsLegacyGenerationTemplate(oTemplateType As DB_1_0.TemplateTypeRow) As Boolean
        If oTemplateType Is Nothing Then Return False
        ' The name is lowercased first, so "INSERT:" and "Insert:" both count.
        Return (oTemplateType.TemplateTypeName.ToLower.StartsWith("insert:"))
    End Function

End Module
