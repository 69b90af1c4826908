Imports MinuteTraqMisc
Imports M2Common
Imports M2Common.DBExtensions

Namespace Global.MinuteTraqMisc
''' <summary>
''' This class provides the custom resolution fields to the templating system.  Legacy is a subset of the locations
'''  where custom resolution fields need to be repopulated, therefore, the aim of this class is not to serialize to JSON,
'''  but rather to de-serialize into a data structure useful to the custom property setters and getters that
'''  allow the merge scripts to access them.
''' </summary>
Public Class NewApiModelsForOldGenerator
  Public Sub New()

  End Sub
  ''' <summary>
  ''' This constructor builds from the legacy data model (very uncommon for splitting off into methods, but this idea
  '''   just didn't seem to merit atomic methods).
  ''' </summary>
  ''' <param name="legacyRes"></param>
  Public Sub New(legacyRes As DB_1_0.ResolutionRow)
    ' This constructor holds exactly one entry, for the given resolution.
    ResolutionCustomFields.Add(New ResolutionMultiselectFields(legacyRes))
  End Sub
  Public Sub New(ds As DB)
    ' The dataset must be a DB_1_0; DirectCast throws otherwise. Every resolution row gets its own
    ' entry.
    For Each resRow As DB_1_0.ResolutionRow In DirectCast(ds, DB_1_0).Resolution.Rows
      ResolutionCustomFields.Add(New ResolutionMultiselectFields(resRow))
    Next
  End Sub
  ''' <summary>
  ''' The lookups below take the first entry whose ResolutionID matches.
  ''' </summary>
  Public ResolutionCustomFields As New List(Of ResolutionMultiselectFields)

  Public Class ResolutionMultiselectFields
    Public ResolutionID As Integer
    Public Label1, Label2, Label3, Label4 As String
    ''' <summary>
    ''' Each ValueN list holds the selections for LabelN. The lists start empty and are never
    ''' Nothing.
    ''' </summary>
    Public Value1, Value2, Value3, Value4 As New List(Of LookupModels.Lookup)
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Builds the new data model out of historical data model (SQL)
    ''' </summary>
    ''' <param name="legacyModel">Legacy Data model that goes back to 2.0 of the system</param>
    Public Sub New(legacyModel As DB_1_0.ResolutionRow)
      ResolutionID = legacyModel.ID
      ' Without a file type row, all four labels stay Nothing.
      If legacyModel.LegiFileTypeRow IsNot Nothing Then
        Label1 = legacyModel.LegiFileTypeRow.FieldValueSafe("UserMultiselect1Label", "")
        Label2 = legacyModel.LegiFileTypeRow.FieldValueSafe("UserMultiselect2Label", "")
        Label3 = legacyModel.LegiFileTypeRow.FieldValueSafe("UserMultiselect3Label", "")
        Label4 = legacyModel.LegiFileTypeRow.FieldValueSafe("UserMultiselect4Label", "")
      End If
      ' If the table is absent, all four value lists stay empty.
      Dim multiSelectTable = DirectCast(legacyModel.DS, DB_1_0).Tables("ResolutionMultiSelect")
      If multiSelectTable IsNot Nothing Then
        ' Rows are sorted by LegiLookupID, so joined values come out in ID order.
        For Each rowMultiselect In multiSelectTable.Select("ResolutionID=" & ResolutionID, "LegiLookupID")
          Dim legiLookupRow As DB_1_0.LegiLookupRow = DirectCast(legacyModel.DS, DB_1_0).LegiLookup.FindByLegiLookupID(CInt(rowMultiselect("LegiLookupID")))
          ' A selection whose lookup row is missing is skipped.
          If legiLookupRow Is Nothing Then Continue For
          ' RefNum 101 to 104 picks which of the four multi-select fields the item belongs to. Any
          ' other RefNum is ignored.
          Select Case legiLookupRow.RefNum
            Case 101
              AddLookup(Value1, New LookupModels.Lookup(CLng(legiLookupRow.LegiLookupID), legiLookupRow.LegiLookupName))
            Case 102
              AddLookup(Value2, New LookupModels.Lookup(CLng(legiLookupRow.LegiLookupID), legiLookupRow.LegiLookupName))
            Case 103
              AddLookup(Value3, New LookupModels.Lookup(CLng(legiLookupRow.LegiLookupID), legiLookupRow.LegiLookupName))
            Case 104
              AddLookup(Value4, New LookupModels.Lookup(CLng(legiLookupRow.LegiLookupID), legiLookupRow.LegiLookupName))
          End Select
        Next rowMultiselect
      End If
    End Sub
  End Class

  ''' <summary>
  ''' A lookup whose ID is already present is ignored, so duplicate selection rows list the item
  ''' once.
  ''' </summary>
  Private Shared Sub AddLookup(values As List(Of LookupModels.Lookup), lookup As LookupModels.Lookup)
    If values.Any(Function(v) v.ID = lookup.ID) Then Exit Sub
    values.Add(lookup)
  End Sub

  ''' <summary>
  ''' Returns Nothing when no entry matches the resolution. An index outside 1 to 4 throws.
  ''' </summary>
  Public Function GetMultiselectLabel(index As Integer, resolutionID As Integer) As String
    Dim field = ResolutionCustomFields.FirstOrDefault(Function(f) f.ResolutionID = resolutionID)
    If field Is Nothing Then Return Nothing
    Select Case index
      Case 1
        Return field.Label1
      Case 2
        Return field.Label2
      Case 3
        Return field.Label3
      Case 4
        Return field.Label4
      Case Else
        Throw New Exception("Label index must be a number between 1 and 4")
    End Select
  End Function

  Public Function GetMultiselectValues(index As Integer, resolutionID As Integer) As String
    Dim field = ResolutionCustomFields.FirstOrDefault(Function(f) f.ResolutionID = resolutionID)
    If field Is Nothing Then Return Nothing
    Dim lookups As IEnumerable(Of LookupModels.Lookup)
    Select Case index
      Case 1
        lookups = field.Value1
      Case 2
        lookups = field.Value2
      Case 3
        lookups = field.Value3
      Case 4
        lookups = field.Value4
      Case Else
        Throw New Exception("Label index must be a number between 1 and 4")
    End Select
    ' Names are joined with ", ", so two selections "X" and "Y" give "X, Y".
    Return lookups.Ne().Select(Function(v) v.Name).StringJoin(", ")
  End Function

End Class
End Namespace
