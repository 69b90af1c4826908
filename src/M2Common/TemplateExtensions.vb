' Extension methods that sort out template rows by the kind of use they allow. Each method builds
' a TemplateUsage for one kind and checks it against the template. A null template gives Nothing
' or False.
Imports System.Runtime.CompilerServices

Public Module TemplateExtensions

    <Extension()>
    Function GetUsableTemplateTypeRows(oTemplate As DB_1_0.TemplateRow, Optional fStrict As Boolean = False) As IEnumerable(Of DB_1_0.TemplateTypeRow)
        If oTemplate Is Nothing Then Return Nothing
        ' Each usable type ID is converted to a Byte and looked up as a TemplateType row. IDs with
        ' no matching row become Nothing, and the next line removes them.
        Dim oTypeRows As List(Of DB_1_0.TemplateTypeRow) = oTemplate.GetUsableTemplateTypes(fStrict).Select(Function(x) oTemplate.DS.TemplateType.FindByTemplateTypeID(CByte(x))).ToList()
        oTypeRows.RemoveAll(Function(x) x Is Nothing)
        ' Sorted by type name, so callers get a stable alphabetical list.
        oTypeRows.Sort(Function(x, y) x.TemplateTypeName.CompareTo(y.TemplateTypeName))
        Return oTypeRows
    End Function

    <Extension()>
    Function IsLanguageGuidetemplate(oTemplate As DB_1_0.TemplateRow, Optional fAllowNoGroups As Boolean = True) As Boolean
        If oTemplate Is Nothing Then Return False
        Dim usage As New Model.Abstraction.TemplateUsage With {.Kind = TemplateKind.LanguageGuideTemplate}
        ' When templates without groups are not allowed, the full usage match is required.
        If Not fAllowNoGroups Then Return oTemplate.MatchesUsage(usage)

        ' Otherwise the only test is whether any usable type is among the allowed types.
        Return Util.ContainsAny(oTemplate.GetUsableTemplateTypes(usage.UseStrictTemplateTypeMatching), usage.AllowedTemplateTypes(True).ToArray)
    End Function

    <Extension()>
    Function IsGeneratingTemplate(oTemplate As DB_1_0.TemplateRow) As Boolean
        If oTemplate Is Nothing Then Return False
        Dim usage As New Model.Abstraction.TemplateUsage With {.Kind = TemplateKind.GeneratingTemplate}
        Return oTemplate.MatchesUsage(usage)
    End Function

    <Extension()>
    Function IsNewTemplate(oTemplate As DB_1_0.TemplateRow) As Boolean
        If oTemplate Is Nothing Then Return False
        Dim usage As New Model.Abstraction.TemplateUsage With {.Kind = TemplateKind.NewTemplate}
        Return oTemplate.MatchesUsage(usage)
    End Function

End Module
