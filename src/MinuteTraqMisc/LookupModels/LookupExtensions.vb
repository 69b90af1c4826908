Imports M2Common

Namespace LookupModels
''' <summary>
''' Null-tolerant accessors. Most treat only Nothing as missing; IDOrNothing and CreateIfEmpty also
''' treat ID 0 as empty.
''' </summary>
Public Module LookupExtensions
    ''' <summary>
    ''' Pull the ID out of a LookupObject.
    ''' Not legacy, thus no need for a "Consistency check".
    ''' </summary>
    ''' <param name="oLookup">Anything with ID and Name properties.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension>
    Public Function IDOrDefaultInt(oLookup As Lookup, Optional iDefault As Integer = 0) As Integer
        ' Only Nothing falls back to iDefault; a lookup with ID 0 returns 0.
        If oLookup Is Nothing Then
            Return iDefault
        Else
            Return oLookup.ID
        End If
    End Function

    ''' <summary>
    ''' Pull the ID out of a LookupObject.
    ''' Not legacy, thus no need for a "Consistency check".
    ''' </summary>
    ''' <param name="oLookup">Anything with ID and Name properties.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension>
    Public Function IDOrNothingInt(oLookup As Lookup) As Integer?
        If oLookup Is Nothing Then
            Return Nothing
        Else
            Return oLookup.ID
        End If
    End Function

    ''' <summary>
    ''' Pull the ID out of a LookupObject.
    ''' Not legacy, thus no need for a "Consistency check".
    ''' </summary>
    ''' <param name="oLookup">Anything with ID and Name properties.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension>
    Public Function IDOrNothing(oLookup As Lookup) As Int64?
        ' Unlike IDOrNothingInt and IDOrNothingShort, a zero ID also gives Nothing here, because
        ' IsNullOrEmpty is used.
        If oLookup.IsNullOrEmpty() Then
            Return Nothing
        Else
            Return oLookup.ID
        End If
    End Function

      ''' <summary>
    ''' Pull the ID out of a LookupObject.
    ''' Not legacy, thus no need for a "Consistency check".
    ''' </summary>
    ''' <param name="oLookup">Anything with ID and Name properties.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension>
    Public Function IDOrNothingShort(oLookup As Lookup) As Short?
        ' Only Nothing maps to Nothing; ID 0 comes back as 0.
        If oLookup Is Nothing Then
            Return Nothing
        Else
            Return oLookup.ID
        End If
    End Function
    ''' <summary>
    ''' Pull the ID out of a LookupObject.
    ''' Not legacy, thus no need for a "Consistency check".
    ''' </summary>
    ''' <param name="oLookup">Anything with ID and Name properties.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension>
    Public Function IDOrDefault(oLookup As Lookup, Optional iDefault As Integer = 0) As Int64
        ' The Integer default is widened to Int64; a present lookup with ID 0 still returns 0.
        If oLookup Is Nothing Then
            Return iDefault
        Else
            Return oLookup.ID
        End If
    End Function

    ''' <summary>
    ''' Pull the ID out of a LookupObject or a "".
    ''' Not legacy, thus no need for a "Consistency check".
    ''' </summary>
    ''' <param name="oLookup">Anything with ID and Name properties.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension>
    Public Function IDOrEmptyString(oLookup As Lookup, Optional iDefault As Integer = 0)
        ' With no declared return type this returns Object: String.Empty for Nothing, otherwise
        ' the ID value itself, not its text.
        If oLookup Is Nothing Then
            Return String.Empty
        Else
            Return oLookup.ID
        End If
    End Function


    ''' <summary>
    ''' Pull the Name out of a LookupObject.
    ''' Not legacy, thus no need for a "Consistency check".
    ''' </summary>
    ''' <param name="oLookup">Anything with ID and Name properties.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension>
    Public Function NameOrDefault(oLookup As Lookup, Optional sDefault As String = "") As String
        ' sDefault applies only when the lookup is Nothing; a lookup whose Name is Nothing returns
        ' Nothing.
        If oLookup Is Nothing Then
            Return sDefault
        Else
            Return oLookup.Name
        End If
    End Function


    ''' <summary>
    ''' Copies the fields of a TypedLookup into a new instance.
    ''' </summary>
    ''' <param name="original"></param>
    ''' <returns></returns>
    <System.Runtime.CompilerServices.Extension>
    Public Function Copy(original As TypedLookup) As TypedLookup
        ' Nothing in gives Nothing out.
        If original Is Nothing Then Return Nothing

        Return New TypedLookup() With {.ID = original.ID, .TableType = original.TableType}
    End Function


    ''' <summary>
    ''' If lookup is empty (null or zero ID) use the string to create a new lookup (if there is text to use).
    ''' </summary>
    ''' <param name="lookup"></param>
    ''' <param name="text"></param>
    ''' <returns></returns>
    <System.Runtime.CompilerServices.Extension>
    Public Function CreateIfEmpty(lookup As Lookup, text As String) As Lookup
        'if has valid id, don't do anything;
        If lookup.IsNullOrEmpty = False Then Return lookup

        ' Returns the original empty lookup, which may itself be Nothing.
        If Util.IsNullOrEmpty(text) Then Return lookup 'can't convert it, return empty;

        ' Reached only when the lookup is empty and the text has content.
        Return New Lookup(text, True)
    End Function
End Module
End Namespace
