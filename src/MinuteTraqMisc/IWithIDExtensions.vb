Imports System.Runtime.CompilerServices
Imports M2Common

''' <summary>
''' Extensions over IWithIDInt and IWithIDLong for lookup by ID and for handing out temporary
''' negative IDs.
''' </summary>
Public Module IWithIDExtensions

    <Extension>
    Public Function ToIDList(ByVal items As IEnumerable(Of IWithIDInt)) As Integer()
        Return items.SelectArray(Function(i) i.id)
    End Function

    <Extension>
    Public Function IsNullOrEmpty(ByVal obj As IWithIDInt) As Boolean
        Return obj Is Nothing OrElse obj.ID = 0
    End Function

    <Extension>
    Public Function IsNullOrEmpty(ByVal obj As IWithIDLong) As Boolean
        Return obj Is Nothing OrElse obj.ID = 0
    End Function

    ''' <summary>
    ''' Handles an empty enumerable gracefully.
    ''' </summary>
    <Extension>
    Public Function FindByID(Of T As IWithIDInt)(ByVal items As IEnumerable(Of T), ByVal ID As Integer) As T
        ' With duplicate IDs the first match wins.
        Return items.Ne.FirstOrDefault(Function(i) i.ID = ID)
    End Function

    ''' <summary>
    ''' Handles an empty enumerable gracefully.
    ''' </summary>
    <Extension>
    Public Function FindByID(Of T As IWithIDLong)(ByVal items As IEnumerable(Of T), ByVal ID As Long) As T
        Return items.Ne.FirstOrDefault(Function(i) i.ID = ID)
    End Function

    ''' <summary>
    ''' Returns an integer to use in a sequence of new, unsaved entities.
    ''' In general, should be called using a different list for each type of entity.
    ''' </summary>
    ''' <param name="items"></param>
    ''' <returns></returns>
    <Extension>
    Public Function NextNewID(Of T As IWithIDInt)(ByVal items As IEnumerable(Of T)) As Integer

        ' 1. New entities have IDs <= -1; the first is -1
        ' 2. If the list is empty, the first new ID is -1

        ' Under normal ops just do min - 1; if positive, go back to -1

        If items.IsEmpty Then Return -1

        ' Safety check in case a saved entity is in the list (e.g., in unit testing)
        Dim min As Integer = items.Select(Function(i) i.ID).Min()
        ' If all IDs are 0 or more, such as {5, 9}, the sequence restarts at -1.
        If min >= 0 Then Return -1

        ' For example, IDs {-1, -3, 7} give -4.
        Return min - 1
    End Function

    ''' <summary>
    ''' Returns an integer to use in a sequence of new, unsaved entities.
    ''' In general, should be called using a different list for each type of entity.
    ''' </summary>
    ''' <param name="items"></param>
    ''' <returns></returns>
    <Extension>
    Public Function NextNewIDLong(Of T As IWithIDLong)(ByVal items As IEnumerable(Of T)) As Long

        ' 1. New entities have IDs <= -1; the first is -1
        ' 2. If the list is empty, the first new ID is -1

        ' Under normal ops just do min - 1; if positive, go back to -1

        If items.IsEmpty Then Return -1

        ' Safety check in case a saved entity is in the list (e.g., in unit testing)
        Dim min As Long = items.Select(Function(i) i.ID).Min()
        ' Same rule as NextNewID: {5, 9} gives -1 and {-1, -3, 7} gives -4.
        If min >= 0 Then Return -1

        Return min - 1
    End Function


End Module
