' Null-tolerant helpers for data rows. Summarize renders a row as a short braced label. ChildID
' and ChildType read the ID and table type of a parent's single child, falling back to 0 and
' M2Table.Default when the parent or the child is missing.
Imports log4net
Imports M2Common.Model.Abstraction

Public Module ITableRowExtensions

    'Returns an English summarization of this table row.
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Summarize(ByVal oRow As IDataRow) As String
        If oRow Is Nothing Then
            Return "{null}"
        Else
            ' For example, a row of table type T with ID 42 gives "{T 42}".
            Return "{" & oRow.TableType.ToString & " " & oRow.ID.ToString & "}"
        End If
    End Function

End Module


Public Module IWithSingleChildExtensions

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ChildID(oParent As IWithSingleChild) As Int64
        ' Zero stands for no child, so callers cannot tell a missing parent from a missing child.
        If oParent Is Nothing Then
            Return 0
        ElseIf oParent.Child Is Nothing Then
            Return 0
        Else
            Return oParent.Child.ID
        End If
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ChildType(oParent As IWithSingleChild) As M2Table
        If oParent Is Nothing Then
            Return M2Table.Default
        ElseIf oParent.Child Is Nothing Then
            Return M2Table.Default
        Else
            Return oParent.Child.TableType
        End If
    End Function

End Module
