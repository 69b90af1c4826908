Imports System.Runtime.CompilerServices
Imports MinuteTraqMisc.LookupModels
Imports M2Common

''' <summary>
''' Extensions over IEntity for ID lists, lookups, table types and keeping foreign key values in
''' step with their navigation objects.
''' </summary>
Public Module IEntityExtensions

    <Extension>
    Public Function ToIDListLong(ByVal items As IEnumerable(Of IEntity)) As Long()
        Return items.SelectArray(Function(i) i.id)
    End Function

    <Extension>
    Public Function ToIDListInt(ByVal items As IEnumerable(Of IEntity)) As Integer()
        ' CInt throws an OverflowException for an ID outside the Integer range.
        Return items.SelectArray(Function(i) CInt(i.id))
    End Function

    <Extension>
    Public Function ToTypedLookup(entity As IEntity) As TypedLookup
        ' A null entity maps to ID 0 with the Default table type; Name is left unset.
        If entity Is Nothing Then
            ' N.b. no name value is filled in
            Return New TypedLookup With {
                .ID = 0,
                .TableType = Enums.M2Table.Default
            }
        End If
        Return New TypedLookup With {
            .ID = entity.ID,
            .TableType = entity.TableType
        }
    End Function


    <Extension>
    Public Function TableType(entity As IEntity) As Enums.M2Table
        Dim tt As Enums.M2Table
        ' The order matters: GenericEntity and IEntityWithTable report their own table, and only
        ' other classes fall back to the class name.
        Dim asGeneric As GenericEntity = TryCast(entity, GenericEntity)
        If asGeneric IsNot Nothing Then
            Return asGeneric.GetTableType()
        End If
        Dim withTable As IEntityWithTable = TryCast(entity, IEntityWithTable)
        If withTable IsNot Nothing Then
            Return withTable.TableType
        End If
        ' The class name is cut at the first underscore, so a class named "Agenda_Proxy" parses as
        ' "Agenda".
        Dim name As String = entity.GetType().Name
        If name.Contains("_") Then
            name = name.Substring(0, name.IndexOf("_"))
        End If
        Try
            ' Any parse failure is rethrown as a plain Exception that names the full class name,
            ' including any underscore suffix.
            tt = name.ParseEnum(Enums.M2Table.Default)
        Catch ex As Exception
            Throw New Exception("Unable to parse table type for class name: " & entity.GetType.Name)
        End Try
        Return tt
    End Function

    <Extension>
    Public Function SimpleDescription(entity As IEntity) As String
        ' For a non-null entity this gives the table type and the ID, as in "Meeting 42".
        If entity Is Nothing Then Return "{empty object}"
        Return entity.TableType.ToString & " " & entity.ID.ToString
    End Function

    ''' <summary>
    ''' Note that this handles a null parameter gracefully.
    ''' </summary>
    <Extension>
    Public Function IsEmpty(ByVal entity As IEntity) As Boolean
        ' Only ID 0 counts as empty, so new unsaved entities with negative IDs are not empty.
        Return entity Is Nothing OrElse entity.ID = 0
    End Function

    ''' <summary>
    ''' Handles an empty enumerable gracefully.
    ''' </summary>
    <Extension>
    Public Function FindByID(Of T As IEntity)(ByVal items As IEnumerable(Of T), ByVal ID As Long) As T
        ' With duplicate IDs the first match wins; no match gives Nothing.
        Return items.FirstOrDefault(Function(i) i.ID = ID)
    End Function

    <Extension>
    Public Function FindByID(Of T As IEntity)(ByVal items As IEnumerable(Of T), ByVal ID As Integer) As T
        Return items.FirstOrDefault(Function(i) i.ID = ID)
    End Function

    <Extension>
    Public Function FindByID(Of T As IEntity)(ByVal items As IEnumerable(Of T), ByVal ID As Integer?) As T
        ' A null ID returns Nothing without scanning the items.
        If ID.HasValue = False Then
            Return Nothing
        End If
        Return items.FirstOrDefault(Function(i) i.ID = ID.Value)
    End Function

    ''' <summary>
    ''' Convert to a Lookup entity; if the item param is null, returns an empty Lookup entity.
    ''' </summary>
    <Extension>
    Public Function ToLookup(Of T As IEntity)(ByVal item As T,
                                          ByVal fnName As Func(Of T, String)) As LookupModels.Lookup
        ' fnName is not called for a null item, and Name is "" rather than Nothing.
        If item Is Nothing Then
            Return New LookupModels.Lookup With {
                .ID = 0,
                .Name = ""
            }
        Else
            Return New LookupModels.Lookup With {
                .ID = item.ID,
                .Name = fnName(item)
            }
        End If
    End Function

#Region "OnDeserialize support functions"

    ''' <summary>v3.5</summary>
    <Extension>
    Public Function GetNavigationProperty(Of T As IEntity)(ByVal parent As IEntity,
                                                           ByVal fkValue As Long,
                                                           ByVal fkObject As T) As T
        ' The object is returned only if its ID matches the key, so a stale object left after the
        ' key changed is dropped.
        If fkObject IsNot Nothing AndAlso fkObject.ID = fkValue Then
            Return fkObject
        End If
        Return Nothing
    End Function

    ''' <summary>v3.5</summary>
    <Extension>
    Public Function GetNavigationProperty(Of T As IEntity)(ByVal parent As IEntity,
                                                           ByVal fkValue As Long?,
                                                           ByVal fkObject As T) As T
        ' If fkValue is Nothing, the lifted comparison yields Nothing, which If treats as False,
        ' so the result is Nothing.
        If fkObject IsNot Nothing AndAlso fkObject.ID = fkValue Then
            Return fkObject
        End If
        Return Nothing
    End Function

    ''' <summary>v3.5</summary>
    <Extension>
    Public Function GetNavigationProperty(Of T As IEntity)(ByVal parent As IEntity,
                                                           ByVal fkValue As Integer?,
                                                           ByVal fkObject As T) As T
        If fkObject IsNot Nothing AndAlso fkObject.ID = fkValue Then
            Return fkObject
        End If
        Return Nothing
    End Function

    ''' <summary>v3.5</summary>
    <Extension>
    Public Function GetNavigationProperty(Of T As IEntity)(ByVal parent As IEntity,
                                                           ByVal fkValue As Integer,
                                                           ByVal fkObject As T) As T
        If fkObject IsNot Nothing AndAlso fkObject.ID = fkValue Then
            Return fkObject
        End If
        Return Nothing
    End Function

    ''' <summary>v4.9.3 -- FK property, not navigation property</summary>
    <Extension>
    Public Sub FixNavigationPropertyKeys(Of TParent As IEntity, TReturn)(ByVal parent As TParent,
                                                                         ByRef list As List(Of TReturn),
                                                                         ByVal fnAssignFK As Action(Of TReturn, TParent))

        ' Ensure that the foreign key values in the list items match the parent
        For Each item In list
            ' Every item's key is overwritten in list order, so items taken from another parent
            ' are repointed; an empty list does nothing.
            fnAssignFK(item, parent)
        Next
    End Sub

    ''' <summary>V3.5; foreign key param is an object (nullable long)</summary>
    <Extension>
    Public Function SetNavigationProperty(Of T As IEntity)(ByVal parent As IEntity,
                                                           ByVal fkObject As T,
                                                           ByRef fkValue As Long?) As T
        ' Ensure that our internal ID == the passed entity's ID or null; retain the entity as well
        If fkObject.IsEmpty Then
            ' A null object or one with ID 0 clears the key; a negative unsaved ID is stored as
            ' the key.
            fkValue = Nothing
        Else
            fkValue = fkObject.ID
        End If
        Return fkObject
    End Function

    ''' <summary>V3.5; foreign key param is an object</summary>
    <Extension>
    Public Function SetNavigationProperty(Of T As IEntity)(ByVal parent As IEntity,
                                                           ByVal fkObject As T,
                                                           ByRef fkValue As Integer?) As T
        ' Ensure that our internal ID == the passed entity's ID or null; retain the entity as well
        If fkObject.IsEmpty Then
            fkValue = Nothing
        Else
            ' CInt throws an OverflowException if the ID is outside the Integer range.
            fkValue = CInt(fkObject.ID)
        End If
        Return fkObject
    End Function

    ''' <summary>V3.5</summary>
    <Extension>
    Public Function SetNavigationProperty(Of T As IEntity)(ByVal parent As IEntity,
                                                           ByVal fkObject As T,
                                                           ByRef fkValue As Short?) As T
        ' Ensure that our internal ID == the passed entity's ID or null; retain the entity as well
        If fkObject.IsEmpty Then
            fkValue = Nothing
        Else
            ' CShort throws an OverflowException for IDs above 32767 or below -32768.
            fkValue = CShort(fkObject.ID)
        End If
        Return fkObject
    End Function


    ''' <summary>V3.5; foreign key param is a primitive (long)</summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="parent">n/a for now</param>
    ''' <param name="fkObject"></param>
    ''' <param name="fkValue"></param>
    ''' <returns></returns>
    <Extension>
    Public Function SetNavigationProperty(Of T As IEntity)(ByVal parent As IEntity,
                                                           ByVal fkObject As T,
                                                           ByRef fkValue As Long) As T
        ' Ensure that our internal ID == the passed entity's ID or null; retain the entity as well
        If fkObject.IsEmpty() Then
            ' Non-nullable keys use 0 to mean no reference.
            fkValue = 0
        Else
            fkValue = fkObject.ID
        End If
        Return fkObject
    End Function

    ''' <summary>V3.5; foreign key param is a primitive (int)</summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="parent">n/a for now</param>
    ''' <param name="fkObject"></param>
    ''' <param name="fkValue"></param>
    ''' <returns></returns>
    <Extension>
    Public Function SetNavigationProperty(Of T As IEntity)(ByVal parent As IEntity,
                                                           ByVal fkObject As T,
                                                           ByRef fkValue As Integer) As T
        ' Ensure that our internal ID == the passed entity's ID or null; retain the entity as well
        If fkObject.IsEmpty Then
            fkValue = 0
        Else
            fkValue = CInt(fkObject.ID)
        End If
        Return fkObject
    End Function

#End Region

End Module
