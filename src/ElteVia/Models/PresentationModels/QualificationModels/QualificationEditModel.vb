' Editable form of a qualification: Title is checked by QualificationNameUnique and
' NotContainsSimbols, Description is limited to 4000 characters, and NumberOfUsage is read-only.
Imports System.ComponentModel.DataAnnotations
Imports ElteVia.ValidationAttributes

Namespace Models.PresentationModels.QualificationModels

    Public Class QualificationEditModel

        Private ReadOnly mNumberOfUsage As Integer
        Public Property ID As Integer

        ''' <summary>
        ''' Title has no Required or length attribute, so only these two custom checks apply to it.
        ''' </summary>
        <QualificationNameUnique>
        <ValidationAttributes.CommonAttributes.NotContainsSimbols("^;")>
        Public Property Title As String
        <StringLength(4000, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages))>
        Public Property Description As String
        Public Property IsInactive As Boolean
        ''' <summary>
        ''' Has no setter, so NumberOfUsage always reads its backing field.
        ''' </summary>
        Public ReadOnly Property NumberOfUsage As Integer
            Get
                Return mNumberOfUsage
            End Get
        End Property
    End Class

End Namespace
