' Represents one workflow step as edited on a details form, with data-annotation and custom
' validation on stage, reviewer, text lengths and included departments, plus a class-level
' OneReviewer check. The filter values and the special destination arrive as description strings.
' Friend read-only properties turn each of these strings into a nullable enum value through
' EnumUtility.GetEnumValueFromDescription. The conversion runs again on every read, because none
' of the results is cached.
Imports System.ComponentModel
Imports MinuteTraqMisc.Enums
Imports System.ComponentModel.DataAnnotations
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports MinuteTraqMisc.Utilities
Imports M2Common

Namespace Models.PresentationModels.WorkflowModels
    ''' <summary>
    ''' Model used for displaying a single workflow step
    ''' </summary>
    <ElteVia.ValidationAttributes.OneReviewer()>
    Public Class WorkflowDetailsModel

#Region "Properties"
        ''' <summary>
        ''' primary key of the workflow step
        ''' </summary>
        Public Property WorkflowStepID As Integer
        ''' <summary>
        ''' The range starts at 1, so an unset stage of 0 is rejected and reported with the Required
        ''' message, not a range message.
        ''' </summary>
        <Range(1, Int32.MaxValue, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages), ErrorMessageResourceName:="Required")>
        Public Property Stage As Integer
        Public Property Action As String
        ''' <summary>
        ''' The three user types are joined with a bitwise Or into one value, which the attribute
        ''' receives as its single argument.
        ''' </summary>
        <UserType(PortalUserType.MOM_Apartment Or PortalUserType.MOM_Condo Or PortalUserType.Management_Committee_Member)>
        Public Property ReviewerUser As Lookup
        <DepartmentLookupExists(ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages), ErrorMessageResourceName:="Does_Not_Exists")>
        Public Property ReviewerDepartment As Lookup
        Public Property ReviewerSpecialDestination As String
        ''' <summary>
        ''' Both rules apply: a missing description fails Required, and one longer than 1000
        ''' characters fails with the String_Should_Be_Shorter message.
        ''' </summary>
        <Required(ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages), ErrorMessageResourceName:="Required")>
        <StringLength(1000, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages), ErrorMessageResourceName:="String_Should_Be_Shorter")>
        Public Property Description As String
        <StringLength(4000, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages), ErrorMessageResourceName:="String_Should_Be_Shorter")>
        Public Property Instructions As String
        Public Property IncludeDepartments As String
        ''' <summary>
        ''' Two separate collection validators run on this property and report with Should_Be_Unique
        ''' and Does_Not_Exists respectively.
        ''' </summary>
        <ElteVia.ValidationAttributes.DepartmentCollectionUnique(ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages), ErrorMessageResourceName:="Should_Be_Unique")>
        <ElteVia.ValidationAttributes.DepartmentCollectionExist(ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages), ErrorMessageResourceName:="Does_Not_Exists")>
        Public Property IncludeDepartmentsDetail As IEnumerable(Of Lookup)

#Region "Filter Values"

        Public Property ApplicantType As String
        Public Property ApplicationType As String
        Public Property Originator As String
        Public Property Summary As String

#End Region

#End Region

#Region "Methods"

        'Methods to get Enum values from description
        Friend ReadOnly Property ApplicationTypeValue As ApplicationTypes?
            Get
                ' The result is nullable, so callers must handle a description that yields no
                ' value.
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

        Friend ReadOnly Property ReviewerSpecialDestinationValue As WorkflowSpecialDestination?
            Get
                ' Converts the ReviewerSpecialDestination string on each read, so changing that
                ' string changes this value at once.
                Return EnumUtility.GetEnumValueFromDescription(Of WorkflowSpecialDestination)(ReviewerSpecialDestination)
            End Get
        End Property

#End Region

    End Class
End Namespace
