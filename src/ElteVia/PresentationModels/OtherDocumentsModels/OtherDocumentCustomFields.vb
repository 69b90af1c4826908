' Models the custom field values of an other-document and converts them to and from strings.
' OtherDocumentsCustomFields holds fifteen typed field objects. Its type-keyed methods send reads,
' validation and string assignment through GetFieldByType to the matching field's FromString,
' StringValue and Validate overrides. The extension module finds field edit models in a collection
' by field type or ref num and throws when none is bound. Lookup and multiselect fields resolve
' names against their Field's LookupValues, so Field must be set before FromString is called on
' them.
Imports System.Runtime.CompilerServices
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels
Imports M2Common.Util
Imports Newtonsoft.Json

Namespace PresentationModels.OtherDocumentsModels

    Public Module OtherDocumentCustomFieldExtensions

        <Extension>
        Public Function GetByType(fields As IEnumerable(Of OtherDocumentCustomFieldEditModel), fieldType As OtherDocumentCustomFieldType) As OtherDocumentCustomFieldEditModel
            ' When the collection holds more than one field of the same type, only the first match
            ' is returned.
            Dim ret = fields.FirstOrDefault(Function(f) f.FieldType = fieldType)

            ' An unbound type throws here, unlike GetFieldByType, which returns Nothing.
            If ret Is Nothing Then Throw New Exception($"The custom field type {fieldType.ToString} was not bound")

            Return ret
        End Function

        ''' <summary>
        ''' Translates the ref num into the field type of the same name and then calls GetByType, so
        ''' a type that is not bound also throws.
        ''' </summary>
        <Extension>
        Public Function GetLookupFieldByRefNum(collection As ICollection(Of OtherDocumentCustomFieldEditModel), refNum As OtherDocRefNum) As OtherDocumentCustomFieldEditModel

            ' The MultiSelect1 ref num (departments) maps to MultiSelect1 and MultiSelect2 (users) to
            ' MultiSelect2. Any other ref num throws.
            Select Case refNum
                Case OtherDocRefNum.Lookup1
                    Return collection.GetByType(OtherDocumentCustomFieldType.Lookup1)

                Case OtherDocRefNum.Lookup2
                    Return collection.GetByType(OtherDocumentCustomFieldType.Lookup2)

                Case OtherDocRefNum.MultiSelect1
                    Return collection.GetByType(OtherDocumentCustomFieldType.MultiSelect1)

                Case OtherDocRefNum.MultiSelect2
                    Return collection.GetByType(OtherDocumentCustomFieldType.MultiSelect2)

                Case Else
                    Throw New Exception("Invalid ref num")
            End Select
        End Function
    End Module

    ''' <summary>
    ''' Every slot is created eagerly, so no property starts as Nothing. Text fields are capped at
    ''' 50 characters and memo fields at 5000.
    ''' </summary>
    Public Class OtherDocumentsCustomFields

        Public Property Text1 As New OtherDocumentStringField(50)
        Public Property Text2 As New OtherDocumentStringField(50)
        Public Property Text3 As New OtherDocumentStringField(50)
        Public Property Lookup1 As New OtherDocumentLookupCustomField
        Public Property Lookup2 As New OtherDocumentLookupCustomField
        Public Property Num1 As New OtherDocumentNumericField
        Public Property Num2 As New OtherDocumentNumericField
        Public Property Date1 As New OtherDocumentDateCustomField
        Public Property Date2 As New OtherDocumentDateCustomField
        Public Property Memo1 As New OtherDocumentStringField(5000)
        Public Property Memo2 As New OtherDocumentStringField(5000)

        Public Property MultiSelect1 As New OtherDocumentMultiselectCustomField
        Public Property MultiSelect2 As New OtherDocumentMultiselectCustomField

        Public Property Department As New OtherDocumentLookupCustomField

        Public Property User As New OtherDocumentLookupCustomField

        Public Function GetAllFields() As IEnumerable(Of IOtherDocumentCustomField)
            ' A new list is built on each call, and its order decides which field GetFieldByType
            ' returns when two fields share a FieldType.
            Return New List(Of IOtherDocumentCustomField) From {
                Text1, Text2, Text3, Lookup1, Lookup2, Num1, Num2, Date1, Date2, Memo1, Memo2, MultiSelect1, MultiSelect2, Department, User
            }
        End Function

        Public Function GetFieldByType(type As OtherDocumentCustomFieldType) As IOtherDocumentCustomField
            ' Matches on the bound edit model's FieldType rather than the property name, and
            ' returns Nothing when no field matches.
            Return GetAllFields().FirstOrDefault(Function(f) f.Field.FieldType = type)
        End Function

        ''' <summary>
        ''' Only the two multiselect slots are accepted; any other type throws instead of returning
        ''' Nothing.
        ''' </summary>
        Public Function GetMultiselect(type As OtherDocumentCustomFieldType) As OtherDocumentCustomField(Of Lookup())
            Select Case type
                Case OtherDocumentCustomFieldType.MultiSelect1
                    Return MultiSelect1
                Case OtherDocumentCustomFieldType.MultiSelect2
                    Return MultiSelect2
                Case Else
                    Throw New Exception("Invalid value")
            End Select
        End Function

        Public Function GetValueStringFromType(type As OtherDocumentCustomFieldType) As String
            ' StringValue is the form that FromString reads back, for example multiselect names
            ' joined by semicolons.
            Return GetFieldByType(type).StringValue
        End Function

        Public Function CheckFieldHasValue(type As OtherDocumentCustomFieldType) As Boolean
            Return GetFieldByType(type).HasValue
        End Function

        Public Function ValidateField(type As OtherDocumentCustomFieldType) As OtherDocumentValidationResult
            Return GetFieldByType(type).Validate()
        End Function

        Public Function SetFromString(type As OtherDocumentCustomFieldType, value As String) As Boolean
            ' Any failure becomes False, such as non-numeric text, an unparseable date or a lookup
            ' name matching zero or several options. Each of these throws before assignment, so
            ' the field keeps its previous value.
            Try
                GetFieldByType(type).FromString(value)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class

    ''' <summary>
    ''' Pairs a value with its field type only, with no edit model and no conversion logic.
    ''' </summary>
    Public Class OtherDocumentCustomFieldValue(Of T)
        Public Property FieldType As OtherDocumentCustomFieldType
        Public Property Value As T
    End Class

    ''' <summary>
    ''' Pairs a field's edit model with a typed value. The constructors take both, the model alone,
    ''' or neither.
    ''' </summary>
    Public Class OtherDocumentsCustomField(Of T)

        Public Property Field As OtherDocumentCustomFieldEditModel
        Public Property Value As T

        Public Sub New()

        End Sub

        Public Sub New(resField As OtherDocumentCustomFieldEditModel, resValue As T)
            Field = resField
            Value = resValue
        End Sub

        Public Sub New(resField As OtherDocumentCustomFieldEditModel)
            Field = resField
        End Sub
    End Class

    Public Class OtherDocumentStringField
        Inherits OtherDocumentCustomField(Of String)

        ''' <summary>
        ''' Left out of JSON, so the limit comes from the constructor or from code, never from a
        ''' serialized payload.
        ''' </summary>
        <JsonIgnore>
        Public Property CharacterLimit As Integer

        Public Sub New()
            ' With no limit given, the length check in Validate can never fail, because no string
            ' is longer than Integer.MaxValue.
            CharacterLimit = Integer.MaxValue
        End Sub

        Public Sub New(limit As Integer)
            CharacterLimit = limit
        End Sub

        Public Overrides Sub FromString(value As String)
            Me.Value = value
        End Sub

        Public Overrides Function Validate() As OtherDocumentValidationResult
            ' A field without a value is also invalid. For example, a 51-character value in a
            ' 50-limit field gives False with "There is a 50 character limit", and an empty field
            ' gets the same message.
            Dim valid = HasValue AndAlso (Not Value.Length > CharacterLimit)
            Dim message = If(valid, String.Empty, $"There is a {CharacterLimit} character limit")
            Return New OtherDocumentValidationResult(valid, message)
        End Function
    End Class

    Public Class OtherDocumentNumericField
        Inherits OtherDocumentCustomField(Of Long?)
        Public Overrides Sub FromString(value As String)
            ' Blank input clears the value. Any other text goes to Long.Parse, which throws on
            ' anything that is not a whole number, such as "1.5".
            If IsNullOrEmptyOrWhitespace(value) Then
                Me.Value = Nothing
                Return
            End If

            Me.Value = Long.Parse(value)
        End Sub
    End Class

    Public Class OtherDocumentLookupCustomField
        Inherits OtherDocumentCustomField(Of Lookup)

        Public Overrides Function ToString() As String
            Return Value.NameOrDefault("")
        End Function

        Public Overrides Sub FromString(value As String)
            If IsNullOrEmptyOrWhitespace(value) Then
                Me.Value = Nothing
                Return
            End If

            ' Single needs exactly one option with this name; zero matches or several matches
            ' throw.
            Me.Value = Field.LookupValues.Single(Function(v) v.Name = value)
        End Sub

        Public Overrides ReadOnly Property StringValue As String
            Get
                If Value.IsNullOrEmpty Then Return String.Empty
                Return Value.Name
            End Get
        End Property
    End Class

    Public Class OtherDocumentMultiselectCustomField
        Inherits OtherDocumentCustomField(Of Lookup())

        Public Overrides Function ToString() As String
            ' The display form joins names with a comma and a space, while StringValue uses
            ' semicolons so that FromString can read it back.
            Return Value.Ne.Select(Function(v) v.Name).StringJoin(", ")
        End Function

        Public Overrides Sub FromString(value As String)
            ' Names are split on semicolons without trimming, so "A; B" looks for " B" and does
            ' not find it.
            Dim vals = value.Split(";"c)

            ' Names that match no option are dropped silently, and the result follows LookupValues
            ' order, not input order. For input "B;A" with options A, B, C, the value is [A, B].
            Me.Value = Field.LookupValues.Where(Function(v) vals.Contains(v.Name)).ToArray
        End Sub

        Public Overrides ReadOnly Property StringValue As String
            Get
                If Value.IsEmpty Then Return String.Empty
                ' The names survive a round trip through FromString only if no name itself
                ' contains a semicolon.
                Return Value.Select(Function(x) x.Name).StringJoin(";")
            End Get
        End Property
    End Class

    Public Class OtherDocumentDateCustomField
        Inherits OtherDocumentCustomField(Of Date?)
        Public Overrides Function ToString() As String
            If Not Value.HasValue Then Return String.Empty

            ' Display text passes through CAgencyTime before formatting, while StringValue formats
            ' the stored date as is, so the two can differ.
            Return CAgencyTime(Value.Value, False).ToStandardDateFormat
        End Function

        Public Overrides Sub FromString(value As String)
            If IsNullOrEmptyOrWhitespace(value) Then
                Me.Value = Nothing
                Return
            End If

            ' Date.Parse uses the current thread culture, so the accepted date formats depend on
            ' the culture settings.
            Me.Value = Date.Parse(value)
        End Sub

        Public Overrides ReadOnly Property StringValue As String
            Get
                If Value.HasValue Then
                    Return Value.Value.ToStandardDateFormat
                Else
                    Return String.Empty
                End If
            End Get
        End Property
    End Class

End Namespace
