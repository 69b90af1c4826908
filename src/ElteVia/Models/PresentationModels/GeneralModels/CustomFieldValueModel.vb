' Turns one regex match of a custom-field element into an ID plus either a date or a string value,
' so that exactly one of DateValue and StringValue is set.
Imports System.Text.RegularExpressions

Namespace Models.PresentationModels.GeneralModels

Public Class CustomFieldValueModel
    Private ReadOnly mCustomFieldID As Integer
    Private ReadOnly mDateValue As Date?
    Private ReadOnly mStringValue As String

    Public Sub New(RegexMatch As Match)
        ' Integer.Parse throws OverflowException when the run of digits is larger than the Integer
        ' range.
        mCustomFieldID = Integer.Parse(RegexMatch.Groups("CustomFieldID").Value)
        If RegexMatch.Groups("Type").Value = "DateField" Then
            ' Date.Parse reads the text with the current culture and throws when the text is not a
            ' date.
            mDateValue = Date.Parse(RegexMatch.Groups("Value").Value)
        Else
            Dim clearedValue As String = RegexMatch.Groups("Value").Value
            If Not String.IsNullOrEmpty(clearedValue) Then
                ' Parts separated by %S% are shown as a list, so "a%S%b%S%" becomes "a; b" because
                ' empty entries are dropped.
                Dim Splitted As String() = clearedValue.Split(New String() {"%S%"}, StringSplitOptions.RemoveEmptyEntries)
                clearedValue = String.Join("; ", Splitted)
            End If
            mStringValue = clearedValue
        End If
    End Sub

    Public ReadOnly Property CustomFieldID As Integer
        Get
            Return mCustomFieldID
        End Get
    End Property

    Public ReadOnly Property CustomFieldName As String
        Get
            ' For example, ID 12 gives "CF12".
            Return "CF" & mCustomFieldID
        End Get
    End Property
    
    Public ReadOnly Property DateValue As Date?
        Get
            Return mDateValue
        End Get
    End Property
    
    Public ReadOnly Property StringValue As String
        Get
            Return mStringValue
        End Get
    End Property
    
End Class
End Namespace
