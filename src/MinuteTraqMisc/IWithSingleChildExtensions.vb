Imports System.Runtime.CompilerServices

Public Module IWithSingleChildExtensions

    ''' <summary>
    ''' Handles a null oParent param gracefully.
    ''' </summary>
    <Extension>
    Public Function ChildID(oParent As IWithSingleChild) As Long
        ' Both a null parent and a parent without a child give 0, the same value as an empty ID.
        If oParent Is Nothing OrElse oParent.Child Is Nothing Then
            Return 0
        End If
        Return oParent.Child.ID
    End Function

    ''' <summary>
    ''' Handles a null oParent param gracefully. Returns Default if the Child is null.
    ''' </summary>
    <Extension>
    Public Function ChildType(oParent As IWithSingleChild) As Enums.M2Table
        ' Default stands for both no parent and no child.
        If oParent Is Nothing OrElse oParent.Child Is Nothing Then
            Return Enums.M2Table.Default
        End If
        Return oParent.Child.TableType
    End Function

    ''' <summary>
    ''' Handles a null oParent param gracefully.
    ''' </summary>
    <Extension>
    Public Function ChildID(oParent As IWithSingleNamedChild) As Long
        ' This overload keeps the same rules for IWithSingleNamedChild.
        If oParent Is Nothing OrElse oParent.Child Is Nothing Then
            Return 0
        End If
        Return oParent.Child.ID
    End Function

    ''' <summary>
    ''' Handles a null oParent param gracefully. Returns Default if the Child is null.
    ''' </summary>
    <Extension>
    Public Function ChildType(oParent As IWithSingleNamedChild) As Enums.M2Table
        If oParent Is Nothing OrElse oParent.Child Is Nothing Then
            Return Enums.M2Table.Default
        End If
        Return oParent.Child.TableType
    End Function

End Module
