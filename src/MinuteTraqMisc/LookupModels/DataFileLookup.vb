Imports MinuteTraqMisc.Enums

Namespace LookupModels

''' <summary>
''' Describes a datafile identified by ID. No projections at DAL level due to use in temp tables!
''' </summary>
''' <remarks></remarks>
Public Class DataFileLookup
    ''' <summary>
    ''' A data file reference by ID and type.
    ''' </summary>
    Public Property ID As Long
    Public Property DataFileType As DataFileType
End Class

''' <summary>
''' Adds "Inactive" to standard Lookup
''' </summary>
''' <remarks></remarks>
Public Class LookupWithInactive
    Inherits Lookup

    Public Property Inactive As Boolean
    Public Sub New()
        ' parameterless ctor for serialization
    End Sub
    Public Sub New(ByVal base As Lookup)
        ' Only ID and Name are copied; Inactive stays False and NeedsToBeResolved is not carried
        ' over.
        ID = base.IDOrDefault(0)
        Name = base.NameOrDefault("")
    End Sub

End Class
End Namespace
