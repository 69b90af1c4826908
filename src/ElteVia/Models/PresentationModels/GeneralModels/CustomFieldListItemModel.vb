' Parses a custom-field column string into value models. The constructor runs one shared compiled
' regex over the text and builds a CustomFieldValueModel for each match, and that model parses its
' own ID and value. Both the parameterless constructor and a null or empty column leave
' CustomFields as Nothing, not as an empty collection.
Imports System.Collections.ObjectModel
Imports System.Text.RegularExpressions

Namespace Models.PresentationModels.GeneralModels

Public Class CustomFieldListItemModel
    Private ReadOnly mCustomFields As ICollection(Of CustomFieldValueModel)

    ''' <summary>
    ''' Matches only self-closing CustomField elements whose attributes come in exactly this order
    ''' and spacing; any other text is skipped without an error.
    ''' </summary>
    Private Shared CustomFieldRegex As New Regex("<CustomField CustomFieldID=""(?<CustomFieldID>[0-9]+)"" (?<Type>DateField|StringField)=""(?<Value>[^""]+)""/>", RegexOptions.Compiled)

    Public Sub New(CustomFieldColumn As String)
        If Not String.IsNullOrEmpty(CustomFieldColumn) Then
            mCustomFields = New Collection(Of CustomFieldValueModel)()

            Dim Matches As MatchCollection = CustomFieldRegex.Matches(CustomFieldColumn)
            For Each RegMatch As Match In Matches
                mCustomFields.Add(New CustomFieldValueModel(RegMatch))
            Next

        End If
    End Sub

    ''' <summary>
    ''' Constructor needed for serialization
    ''' </summary>
    Public Sub New()
        'serves only for WCF serialization/deserialization
    End Sub

    Public ReadOnly Property CustomFields As ICollection(Of CustomFieldValueModel)
        Get
            Return mCustomFields
        End Get
    End Property
End Class
End Namespace
