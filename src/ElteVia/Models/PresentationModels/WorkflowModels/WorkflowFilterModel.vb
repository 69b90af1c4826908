' Carries workflow list filter criteria as a nullable department id and three description strings.
' Friend read-only properties convert each string into a nullable enum through
' EnumUtility.GetEnumValueFromDescription on every read.
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.Utilities

Namespace Models.PresentationModels.WorkflowModels
    Public Class WorkflowFilterModel

        ''' <summary>
        ''' Nullable, so a missing department id stays distinct from the value 0.
        ''' </summary>
        Public Property DepartmentId As Integer?
        Public Property ApplicationType As String
        Public Property ApplicantType As String
        Public Property Originator As String

        ''' <summary>
        ''' Nothing cached: each read converts the current ApplicationType string, and callers must
        ''' handle a nullable result.
        ''' </summary>
        Friend ReadOnly Property ApplicationTypeValue As ApplicationTypes?
            Get
                Return EnumUtility.GetEnumValueFromDescription(Of ApplicationTypes)(ApplicationType)
            End Get
        End Property

        Friend ReadOnly Property ApplicantTypeValue As ApplicantType?
            Get
                Return EnumUtility.GetEnumValueFromDescription(Of ApplicantType)(ApplicantType)
            End Get
        End Property

        Friend ReadOnly Property OriginatorValue As Originator?
            Get
                Return EnumUtility.GetEnumValueFromDescription(Of Originator)(Originator)
            End Get
        End Property

    End Class
End Namespace
