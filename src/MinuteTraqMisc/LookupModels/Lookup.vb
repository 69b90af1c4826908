Imports System.Runtime.CompilerServices
Imports Newtonsoft.Json
Imports M2Common

Namespace LookupModels
''' <summary>
''' An ID and name pair used as a selectable value. Equality and comparison use only the ID.
''' </summary>
Public Class Lookup
    Implements IWithIDLong, IComparable

    Public Property ID As Long Implements IWithIDLong.ID

    <JsonIgnore>
    Public ReadOnly Property IDInt As Integer
        Get
            ' CInt throws an OverflowException for an ID outside the Integer range.
            Return CInt(Me.ID)
        End Get
    End Property

    Public Property Name As String
    Public Sub New()
    End Sub
    ''' <summary>
    ''' We can start with a name if we want (instead of an ID); use case is when user enters a
    ''' new lookup (name only) and we need to fill in the ID. Could be more than one new ID at once...
    ''' If fillIDFieldIfNumeric is true, and the text given can be parsed into an ID (numeric), it will
    ''' be filled in as the ID property. Default is true.
    ''' </summary>
    Public Sub New(text As String, Optional ByVal fillIDFieldIfNumeric As Boolean = True)
        If fillIDFieldIfNumeric Then
            ' The text "12" sets ID 12 and leaves Name unset, while "Board" sets only Name; text
            ' that parses as 0 is treated as a name.
            Dim value As Long = TryParseLong(text, 0)
            If value = 0 Then
                ' No number found; user has a new value (name only)
                Me.Name = text
            Else
                Me.ID = value
            End If
        Else
            Me.Name = text
        End If
        ' A Lookup built from text is always flagged for resolution, whether it got an ID or a
        ' name.
        NeedsToBeResolved = True
    End Sub

    Public Sub New(ByVal lookupID As Long, ByVal lookupName As String)
        ' Unlike the other constructors, this one leaves NeedsToBeResolved False.
        ID = lookupID
        Name = lookupName
    End Sub

    ''' <summary>
    ''' We have at least an ID; can be used in scenarios in which the temps tables already have IDs  
    ''' but the data has not been stored yet (and may or may not have a name).
    ''' </summary>
    ''' <param name="lookupID"></param>
    Public Sub New(ByVal lookupID As Long)
        ID = lookupID
        NeedsToBeResolved = True
    End Sub

    ''' <summary>
    ''' Often table IDs are int (non-nullable) and don't need special handling
    ''' </summary>
    ''' <param name="lookupID"></param>
    Public Sub New(ByVal lookupID As Integer)
        ID = lookupID
        NeedsToBeResolved = True
    End Sub

    ''' <summary>
    ''' Creates new Lookup with ID (and NeedsToBeResolved = true); a null value gives ID 0.
    ''' </summary>
    ''' <param name="lookup"></param>
    Public Sub New(ByVal lookup As Integer?)
        ' A null value gives ID 0.
        ID = lookup.GetValueOrDefault()
        NeedsToBeResolved = True
    End Sub

    ''' <summary>
    ''' Used by PublicData
    ''' </summary>
    ''' <returns></returns>
    <JsonIgnore>
    Public Property NeedsToBeResolved As Boolean

    <JsonIgnore>
    Public ReadOnly Property IDorName As String
        Get
            ' Name is preferred; with an empty Name and ID 7 the result is "7".
            If NotNullOrEmpty(Name) Then
                Return Name
            Else
                Return ID.ToString
            End If
        End Get
    End Property

    ''' <summary>
    ''' Two empty lookups are equal; otherwise the IDs are compared.
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        Dim that As Lookup = TryCast(obj, Lookup)

        ' A null, an ID 0 Lookup, or an object that is not a Lookup counts as empty, so an empty
        ' Lookup equals all of these.
        If IWithIDExtensions.IsNullOrEmpty(that) Then
            Return IWithIDExtensions.IsNullOrEmpty(Me)

        Else
            Return that.ID = Me.ID
        End If
    End Function

    ''' <summary>Name is ignored.</summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        ' Empty lookups sort first; otherwise lookups are ordered by ID.
        If Me.Equals(obj) Then Return 0
        Dim that As Lookup = TryCast(obj, Lookup)
        If IWithIDExtensions.IsNullOrEmpty(that) Then Return 1
        If IWithIDExtensions.IsNullOrEmpty(Me) Then Return -1
        Return Me.ID.CompareTo(that.ID)
    End Function

    Public Overrides Function ToString() As String
        Return Me.Name.Ne("")
    End Function

    '--- static
    Public Shared Function FromNullable(value As Integer?, Optional possibleValues As IEnumerable(Of Lookup) = Nothing) As Lookup

        ' A null value gives Nothing, not an empty Lookup.
        If value.HasValue = False Then Return Nothing
        Dim newLookup As Lookup = New Lookup(value.Value)
        ' If we have all possible values as an enumerable of Lookups, return the equivalent value if available
        Dim entity As Lookup = possibleValues.Ne.FindByID(newLookup.ID)
        If entity IsNot Nothing Then
            newLookup.Name = entity.Name
        End If

        Return newLookup

    End Function
    Public Shared Function FromNullable(value As Long?, Optional possibleValues As IEnumerable(Of Lookup) = Nothing) As Lookup

        ' Same rules as the Integer overload: null gives Nothing, and a matching name is copied
        ' from possibleValues.
        If value.HasValue = False Then Return Nothing
        Dim newLookup As Lookup = New Lookup(value.Value)
        ' If we have all possible values as an enumerable of Lookups, return the equivalent value if available
        Dim entity As Lookup = possibleValues.Ne.FindByID(newLookup.ID)
        If entity IsNot Nothing Then
            newLookup.Name = entity.Name
        End If

        Return newLookup

    End Function


End Class
End Namespace
