' Holds what an applicant edits on an application form (contact details, chosen positions,
' qualification remarks and custom field values) and offers two validators that return lists of
' ValidationResult instead of throwing. Both validators collect every failure they find rather
' than stopping at the first. Each result names a member path so the caller can attach the message
' to the matching field. ValidateCustomFields matches the submitted CustomFields to a separate set
' of field definitions by ID.
Imports M2Common
Imports M2Common.Util
Imports MinuteTraqMisc.Enums
Imports ElteVia.My.Resources
Imports ElteVia.PresentationModels.ApplicationModels
Imports ElteVia.Models.PresentationModels.CustomFieldModels
Imports ElteVia.Models.Interfaces.ApplicationInterfaces
Imports System.ComponentModel.DataAnnotations

Namespace Models.PresentationModels.ApplicationModels
    Public Class ApplicationDetailModel
        Implements IApplicationPositionIntentsModel
        Public Property ApplicationID As Integer Implements IApplicationPositionIntentsModel.ApplicationID
        Public Property IsDraft As Boolean
        Public ReadOnly Property ApplicationPageMessage As String
            Get
                Return String.Empty
            End Get
        End Property
        <Display(Name:=NameOf(DisplayNames.SupportingDocuments), ResourceType:=GetType(DisplayNames))>
        Public ReadOnly Property ApplicationSupportingDocuments As String
            Get
                Return String.Empty
            End Get
        End Property
        Public Property UserInfo As UserApplicationDetail
        ''' <summary>
        ''' Data annotations validation rejects values longer than 200 characters; BriefResume below
        ''' allows up to 2000.
        ''' </summary>
        <StringLength(200)>
        Public Property Availability As String
        <StringLength(2000)>
        <Display(Name:=NameOf(DisplayNames.BriefResume), ResourceType:=GetType(DisplayNames))>
        Public Property BriefResume As String
        <NotExecutableFiles()>
        Public Property UploadApplicationFiles As String
        ''' <summary>
        ''' ValidateNonDraftModel reports PleaseSelectPositions when this is Nothing or has no
        ''' items.
        ''' </summary>
        Public Property ApplicationDepartmentPositionList As ICollection(Of ApplicationDepartmentPositionListView) Implements IApplicationPositionIntentsModel.ApplicationDepartmentPositionList
        Public Property Qualifications As IEnumerable(Of ApplicationQualificationListView)
        Public Property AddNewPositions As Boolean
        Public Property HashCode As Integer 'It helps to detect whether the item was changed during the process of editing draft application
        Public Property CustomFields As IEnumerable(Of BaseCustomFieldModel)

        ''' <summary>
        ''' CustomFieldEntitis supplies each field's Label and Required flag and is queried without
        ''' a null check. A submitted field whose ID has no matching definition produces no message
        ''' in either loop.
        ''' </summary>
        Public Function ValidateCustomFields(CustomFieldEntitis As ICollection(Of BaseCustomFieldModel)) As List(Of ValidationResult)
            Dim Result As New List(Of ValidationResult)
            If CustomFields Is Nothing Then Return Result
            ' SqlDateTime.MinValue is 1 January 1753. A datepicker value of 1 March 1700 falls
            ' below it and yields one message with the field's label and this date in the
            ' NewPortalDateFormatSlash format.
            Dim MinDate As Date = CDate(SqlTypes.SqlDateTime.MinValue)
            For Each CF In CustomFields.Where(Function(X) X.EditorType = EditorTypes.Datepicker AndAlso X.GetDateValue.HasValue _
                                                  AndAlso X.GetDateValue() < MinDate)
                Dim EntitySettingField = CustomFieldEntitis.FirstOrDefault(Function(CFL) CFL.ID = CF.ID)
                If EntitySettingField IsNot Nothing Then
                    Result.Add(New ValidationResult(String.Format(ValidationMessages.CannotBeErlierDate, EntitySettingField.Label, MinDate.ToString(GlobalSettings.Default.NewPortalDateFormatSlash)), {EntitySettingField.Label}))
                End If
            Next
            ' A field is reported only when its value is empty and its definition, matched by ID,
            ' is marked Required; empty optional fields are ignored.
            Dim RequiredFields = CustomFieldEntitis.Where(Function(X) X.Required)
            For Each CF In CustomFields.Where(Function(X) X.ValueIsNothingOrEmpty())
                Dim EntitySettingField = RequiredFields.FirstOrDefault(Function(CFL) CFL.ID = CF.ID)
                If EntitySettingField IsNot Nothing Then
                    Result.Add(New ValidationResult(String.Format(ValidationMessages.Required, EntitySettingField.Label), {EntitySettingField.Label}))
                End If
            Next

            Return Result
        End Function

        ''' <summary>
        ''' UserInfo is dereferenced without a check, so it must not be Nothing. Every check runs,
        ''' so several messages can come back together.
        ''' </summary>
        Public Function ValidateNonDraftModel() As List(Of ValidationResult)
            Dim Result As New List(Of ValidationResult)
            If IsNullOrWhitespace(UserInfo.Address) Then Result.Add(New ValidationResult(ValidationMessages.Address_Required, {"UserInfo.Address"}))
            If IsNullOrWhitespace(UserInfo.State) Then Result.Add(New ValidationResult(ValidationMessages.State_Required, {"UserInfo.State"}))
            If IsNullOrWhitespace(UserInfo.City) Then Result.Add(New ValidationResult(ValidationMessages.City_Required, {"UserInfo.City"}))
            If IsNullOrWhitespace(UserInfo.ZIP) Then Result.Add(New ValidationResult(ValidationMessages.Zip_Required, {"UserInfo.ZIP"}))
            ' This check uses IsNullOrEmpty, but the primary-contact checks below use
            ' IsNullOrWhitespace. With PrimaryContact = Cell, CellPhone " " and no other phone,
            ' this check passes and the Cell case then adds PrimaryIsMissing. The missing-phone
            ' message is keyed to UserInfo.HomePhone.
            If String.IsNullOrEmpty(UserInfo.HomePhone) AndAlso String.IsNullOrEmpty(UserInfo.BusinessPhone) AndAlso String.IsNullOrEmpty(UserInfo.CellPhone) Then
                Result.Add(New ValidationResult(ValidationMessages.PhoneNumber_Is_Missing, {"UserInfo.HomePhone"}))
            End If
            ' A PrimaryContact other than Home, Business or Cell matches no case and adds nothing.
            Select Case UserInfo.PrimaryContact
                Case Contacts.Home
                    If M2Common.Util.IsNullOrWhitespace(UserInfo.HomePhone) Then
                        Result.Add(New ValidationResult(ValidationMessages.PrimaryIsMissing, {"UserInfo.PrimaryContact"}))
                    End If
                Case Contacts.Business
                    If M2Common.Util.IsNullOrWhitespace(UserInfo.BusinessPhone) Then
                        Result.Add(New ValidationResult(ValidationMessages.PrimaryIsMissing, {"UserInfo.PrimaryContact"}))
                    End If
                Case Contacts.Cell
                    If M2Common.Util.IsNullOrWhitespace(UserInfo.CellPhone) Then
                        Result.Add(New ValidationResult(ValidationMessages.PrimaryIsMissing, {"UserInfo.PrimaryContact"}))
                    End If
            End Select
            ' Only Nothing is rejected here; an empty string passes.
            If UserInfo.Email Is Nothing Then Result.Add(New ValidationResult(ValidationMessages.Email_Required, {"UserInfo.Email"}))
            'AdditionalDetail
            If Qualifications IsNot Nothing Then
                ' One Remark_Required message is added however many qualifications lack a remark.
                If Qualifications.Any(Function(X) String.IsNullOrEmpty(X.Remark)) Then Result.Add(New ValidationResult(ValidationMessages.Remark_Required, {"Qualifications.Remark"}))
            End If
            If ApplicationDepartmentPositionList Is Nothing OrElse Not ApplicationDepartmentPositionList.Any() Then Result.Add(New ValidationResult(ValidationMessages.PleaseSelectPositions, {"ApplicationDepartmentPositionList"}))
            Return Result
        End Function
    End Class
End Namespace
