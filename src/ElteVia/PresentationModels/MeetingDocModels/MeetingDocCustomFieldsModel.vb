' Holds a meeting document's custom field slots as fixed-size arrays, each slot pairing a field
' definition from the document type with a value. The docType constructor fills the slots whose
' definitions exist and leaves their values at default. FillFromLegacyModel fills the same slots
' and then loads values from a legacy resolution row. FillInto copies the multi-select labels and
' values into the generator models, adding one record per ID. The extension module reads labels
' and values from slots that may be Nothing.
Imports MinuteTraqMisc
Imports M2Common
Imports MinuteTraqMisc.LookupModels

Namespace PresentationModels.MeetingDocModels
    Public Class MeetingDocCustomFieldsModel

        Public Property ID As Integer

        ''' <summary>
        ''' A VB array bound is the last index, so (1) gives two slots (0 and 1) and (3) gives four;
        ''' every slot starts as Nothing until a constructor or FillFromLegacyModel assigns it.
        ''' </summary>
        Public Property Text As MeetingDocCustomField(Of String)() = New MeetingDocCustomField(Of String)(1) {}
        Public Property Lookup As MeetingDocCustomField(Of Lookup)() = New MeetingDocCustomField(Of Lookup)(3) {}
        Public Property MultiSelect As MeetingDocCustomField(Of Lookup())() = New MeetingDocCustomField(Of Lookup())(3) {}
        Public Property [Date] As MeetingDocCustomField(Of DateTime?)() = New MeetingDocCustomField(Of DateTime?)(1) {}
        Public Property Dept As MeetingDocCustomField(Of Lookup)() = New MeetingDocCustomField(Of Lookup)(1) {}
        Public Property User As MeetingDocCustomField(Of Lookup)() = New MeetingDocCustomField(Of Lookup)(1) {}

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Slots whose definition on the document type reports IsNull stay Nothing, so readers must
        ''' go through the IsNull, FieldValueOrDefault and FieldLabelOrDefault extensions.
        ''' </summary>
        Public Sub New(docType As Models.PresentationModels.MeetingDocTypeModels.MeetingDocTypeModel)
            Dim cFields = docType.CustomFields
            ID = 0
            If Not cFields.Text(0).IsNull Then Text(0) = New MeetingDocCustomField(Of String)(cFields.Text(0))
            If Not cFields.Text(1).IsNull Then Text(1) = New MeetingDocCustomField(Of String)(cFields.Text(1))
            If Not cFields.Date(0).IsNull Then [Date](0) = New MeetingDocCustomField(Of DateTime?)(cFields.Date(0))
            If Not cFields.Date(1).IsNull Then [Date](1) = New MeetingDocCustomField(Of DateTime?)(cFields.Date(1))
            If Not cFields.User(0).IsNull Then User(0) = New MeetingDocCustomField(Of Lookup)(cFields.User(0))
            If Not cFields.User(1).IsNull Then User(1) = New MeetingDocCustomField(Of Lookup)(cFields.User(1))
            If Not cFields.Department(0).IsNull Then Dept(0) = New MeetingDocCustomField(Of Lookup)(cFields.Department(0))
            If Not cFields.Department(1).IsNull Then Dept(1) = New MeetingDocCustomField(Of Lookup)(cFields.Department(1))
            If Not cFields.Lookup(0).IsNull Then Lookup(0) = New MeetingDocCustomField(Of Lookup)(cFields.Lookup(0))
            If Not cFields.Lookup(1).IsNull Then Lookup(1) = New MeetingDocCustomField(Of Lookup)(cFields.Lookup(1))
            If Not cFields.Lookup(2).IsNull Then Lookup(2) = New MeetingDocCustomField(Of Lookup)(cFields.Lookup(2))
            If Not cFields.Lookup(3).IsNull Then Lookup(3) = New MeetingDocCustomField(Of Lookup)(cFields.Lookup(3))

            ' Multi-select slots follow the same rule as the named slots above, covering indices 0
            ' to 3 in a loop.
            For i = 0 To 3
                If Not cFields.MultiSelect(i).IsNull Then MultiSelect(i) = New MeetingDocCustomField(Of Lookup())(cFields.MultiSelect(i))
            Next

        End Sub

        ''' <summary>
        ''' Runs in two passes: first a definition-only slot for each defined text, date, user,
        ''' department and lookup field, then a replacement slot carrying the legacy value for each
        ''' non-null legacy column; multi-select slots are not assigned here and keep their current
        ''' contents.
        ''' </summary>
        Public Sub FillFromLegacyModel(legacyRow As DB_1_0.ResolutionRow, docType As Models.PresentationModels.MeetingDocTypeModels.MeetingDocTypeModel)
            Dim cFields = docType.CustomFields
            If Not cFields.Text(0).IsNull Then Text(0) = New MeetingDocCustomField(Of String)(cFields.Text(0))
            If Not cFields.Text(1).IsNull Then Text(1) = New MeetingDocCustomField(Of String)(cFields.Text(1))
            If Not cFields.Date(0).IsNull Then [Date](0) = New MeetingDocCustomField(Of DateTime?)(cFields.Date(0))
            If Not cFields.Date(1).IsNull Then [Date](1) = New MeetingDocCustomField(Of DateTime?)(cFields.Date(1))
            If Not cFields.User(0).IsNull Then User(0) = New MeetingDocCustomField(Of Lookup)(cFields.User(0))
            If Not cFields.User(1).IsNull Then User(1) = New MeetingDocCustomField(Of Lookup)(cFields.User(1))
            If Not cFields.Department(0).IsNull Then Dept(0) = New MeetingDocCustomField(Of Lookup)(cFields.Department(0))
            If Not cFields.Department(1).IsNull Then Dept(1) = New MeetingDocCustomField(Of Lookup)(cFields.Department(1))
            If Not cFields.Lookup(0).IsNull Then Lookup(0) = New MeetingDocCustomField(Of Lookup)(cFields.Lookup(0))
            If Not cFields.Lookup(1).IsNull Then Lookup(1) = New MeetingDocCustomField(Of Lookup)(cFields.Lookup(1))
            If Not cFields.Lookup(2).IsNull Then Lookup(2) = New MeetingDocCustomField(Of Lookup)(cFields.Lookup(2))
            If Not cFields.Lookup(3).IsNull Then Lookup(3) = New MeetingDocCustomField(Of Lookup)(cFields.Lookup(3))


            ' This pass must follow the first one so a legacy value replaces the definition-only
            ' slot; for example, with Text(0) defined and UserText1 = "abc" the slot ends with
            ' that definition and Value "abc", while a null UserText1 leaves Value at Nothing.
            If Not legacyRow.IsUserText1Null Then Text(0) = New MeetingDocCustomField(Of String)(cFields.Text(0), legacyRow.UserText1)
            If Not legacyRow.IsUserText2Null Then Text(1) = New MeetingDocCustomField(Of String)(cFields.Text(1), legacyRow.UserText2)
            If Not legacyRow.IsUserDate1Null Then [Date](0) = New MeetingDocCustomField(Of DateTime?)(cFields.Date(0), legacyRow.UserDate1)
            If Not legacyRow.IsUserDate2Null Then [Date](1) = New MeetingDocCustomField(Of DateTime?)(cFields.Date(1), legacyRow.UserDate2)
            ' User and department columns are wrapped in a new Lookup built from the stored column
            ' value.
            If Not legacyRow.IsUserUser1Null Then User(0) = New MeetingDocCustomField(Of Lookup)(cFields.User(0), New Lookup(legacyRow.UserUser1))
            If Not legacyRow.IsUserUser2Null Then User(1) = New MeetingDocCustomField(Of Lookup)(cFields.User(1), New Lookup(legacyRow.UserUser2))
            If Not legacyRow.IsUserDept1Null Then Dept(0) = New MeetingDocCustomField(Of Lookup)(cFields.Department(0), New Lookup(legacyRow.UserDept1))
            If Not legacyRow.IsUserDept2Null Then Dept(1) = New MeetingDocCustomField(Of Lookup)(cFields.Department(1), New Lookup(legacyRow.UserDept2))
            ' CInt narrows each legacy lookup column to Integer before building the Lookup, so a
            ' value outside the Integer range raises OverflowException.
            If Not legacyRow.IsUserLookup1Null Then Lookup(0) = New MeetingDocCustomField(Of Lookup)(cFields.Lookup(0), New Lookup(CInt(legacyRow.UserLookup1)))
            If Not legacyRow.IsUserLookup2Null Then Lookup(1) = New MeetingDocCustomField(Of Lookup)(cFields.Lookup(1), New Lookup(CInt(legacyRow.UserLookup2)))
            If Not legacyRow.IsUserLookup3Null Then Lookup(2) = New MeetingDocCustomField(Of Lookup)(cFields.Lookup(2), New Lookup(CInt(legacyRow.UserLookup3)))
            If Not legacyRow.IsUserLookup4Null Then Lookup(3) = New MeetingDocCustomField(Of Lookup)(cFields.Lookup(3), New Lookup(CInt(legacyRow.UserLookup4)))

        End Sub

        ''' <summary>
        ''' Adds at most one multi-select record per resolution ID: a repeat call for an ID that
        ''' already has an entry in ResolutionCustomFields adds nothing.
        ''' </summary>
        Public Sub FillInto(models As NewApiModelsForOldGenerator)
            If Not models.ResolutionCustomFields.Any(Function(m) m.ResolutionID = ID) Then
                ' Labels come from FieldLabelOrDefault, so an unset slot contributes a Nothing
                ' label; Value1 to Value4 are each built by calling ToList on the result of Ne
                ' applied to the slot's value.
                Dim mltiSel As NewApiModelsForOldGenerator.ResolutionMultiselectFields = New NewApiModelsForOldGenerator.ResolutionMultiselectFields() _
                                            With {.ResolutionID = Me.ID,
                                               .Label1 = Me.MultiSelect(0).FieldLabelOrDefault,
                                               .Label2 = Me.MultiSelect(1).FieldLabelOrDefault,
                                               .Label3 = Me.MultiSelect(2).FieldLabelOrDefault,
                                               .Label4 = Me.MultiSelect(3).FieldLabelOrDefault,
                                               .Value1 = Me.MultiSelect(0).FieldValueOrDefault.Ne.ToList(),
                                               .Value2 = Me.MultiSelect(1).FieldValueOrDefault.Ne.ToList(),
                                               .Value3 = Me.MultiSelect(2).FieldValueOrDefault.Ne.ToList(),
                                               .Value4 = Me.MultiSelect(3).FieldValueOrDefault.Ne.ToList()}

                models.ResolutionCustomFields.Add(mltiSel)
            End If
        End Sub

    End Class


    ''' <summary>
    ''' A single custom field slot: Field is the definition from the document type and Value is the
    ''' document's entry for it. A slot with no Field counts as null in the extension module.
    ''' </summary>
    Public Class MeetingDocCustomField(Of T)
        Public Property Field As Models.PresentationModels.CustomFieldModels.MeetingDocCustomFieldEditModel
        Public Property Value As T

        Public Sub New()
        End Sub

        Public Sub New(resField As Models.PresentationModels.CustomFieldModels.MeetingDocCustomFieldEditModel,
                       resValue As T)
            Field = resField
            Value = resValue
        End Sub

        ''' <summary>
        ''' Leaves Value at the default of T, which is how the definition-only slots are created.
        ''' </summary>
        Public Sub New(resField As Models.PresentationModels.CustomFieldModels.MeetingDocCustomFieldEditModel)
            Field = resField
        End Sub
    End Class


    Public Module MeetingDocCustomFieldModule

        ''' <summary>
        ''' As an extension method it can be called on a slot that is Nothing without raising an
        ''' exception, returning True in that case, when the slot has no Field, or when Field itself
        ''' reports IsNull.
        ''' </summary>
        <Runtime.CompilerServices.Extension>
        Public Function IsNull(Of T)([field] As MeetingDocCustomField(Of T)) As Boolean
            Return [field] Is Nothing OrElse [field].Field Is Nothing OrElse [field].Field.IsNull
        End Function

        <Runtime.CompilerServices.Extension>
        Public Function FieldValueOrDefault(Of T)([field] As MeetingDocCustomField(Of T)) As T
            ' For a null slot this returns the default of T, which is Nothing for String, Lookup,
            ' Lookup() and DateTime? alike.
            Return If(IsNull([field]), Nothing, [field].Value)
        End Function

        <Runtime.CompilerServices.Extension>
        Public Function FieldLabelOrDefault(Of T)([field] As MeetingDocCustomField(Of T)) As String
            ' Yields the definition's Label only for a non-null slot and Nothing otherwise.
            Return If(IsNull([field]), Nothing, If([field].Field Is Nothing, Nothing, [field].Field.Label))
        End Function

    End Module


End Namespace
