Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Public Class ValidationMessages
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ElteVia.ValidationMessages", GetType(ValidationMessages).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Public Shared ReadOnly Property Action_Required() As String
            Get
                Return ResourceManager.GetString("Action_Required", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Address_Required() As String
            Get
                Return ResourceManager.GetString("Address_Required", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Advertise_Upcoming_Vacancy_Validation_Error() As String
            Get
                Return ResourceManager.GetString("Advertise_Upcoming_Vacancy_Validation_Error", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AgendaItemDoesntExists() As String
            Get
                Return ResourceManager.GetString("AgendaItemDoesntExists", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AnotherAppointmentInBoard() As String
            Get
                Return ResourceManager.GetString("AnotherAppointmentInBoard", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Application_Access_Denied() As String
            Get
                Return ResourceManager.GetString("Application_Access_Denied", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ApplicationsHasNoFinalRecommendations() As String
            Get
                Return ResourceManager.GetString("ApplicationsHasNoFinalRecommendations", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Appointing_Agency_Cannot_Specified() As String
            Get
                Return ResourceManager.GetString("Appointing_Agency_Cannot_Specified", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Appointing_Board_Cannot_Specified() As String
            Get
                Return ResourceManager.GetString("Appointing_Board_Cannot_Specified", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Appointing_User_Cannot_Specified() As String
            Get
                Return ResourceManager.GetString("Appointing_User_Cannot_Specified", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Appointment_Already_Sworn() As String
            Get
                Return ResourceManager.GetString("Appointment_Already_Sworn", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Appointment_Cannot_Created_Inactive_Position() As String
            Get
                Return ResourceManager.GetString("Appointment_Cannot_Created_Inactive_Position", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Appointment_Cannot_Created_TermNumberLimit() As String
            Get
                Return ResourceManager.GetString("Appointment_Cannot_Created_TermNumberLimit", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Appointment_EndDateShouldBeGreaterThanStartDate() As String
            Get
                Return ResourceManager.GetString("Appointment_EndDateShouldBeGreaterThanStartDate", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Appointment_Ended_Action_Format() As String
            Get
                Return ResourceManager.GetString("Appointment_Ended_Action_Format", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Appointment_EndTerm_Action_Rejected() As String
            Get
                Return ResourceManager.GetString("Appointment_EndTerm_Action_Rejected", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Appointment_Position_Department() As String
            Get
                Return ResourceManager.GetString("Appointment_Position_Department", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AppointmentRecommendationBreakDuration() As String
            Get
                Return ResourceManager.GetString("AppointmentRecommendationBreakDuration", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AppointmentRecommendationMessage() As String
            Get
                Return ResourceManager.GetString("AppointmentRecommendationMessage", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AppointmentRecommendationTermDuration() As String
            Get
                Return ResourceManager.GetString("AppointmentRecommendationTermDuration", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AppointmentRecommendationTermNumber() As String
            Get
                Return ResourceManager.GetString("AppointmentRecommendationTermNumber", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ApproversDepartmentRequired() As String
            Get
                Return ResourceManager.GetString("ApproversDepartmentRequired", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property BoardMember_Access_Denied() As String
            Get
                Return ResourceManager.GetString("BoardMember_Access_Denied", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Can_Not_Delegate() As String
            Get
                Return ResourceManager.GetString("Can_Not_Delegate", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property CannotBeErlierDate() As String
            Get
                Return ResourceManager.GetString("CannotBeErlierDate", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property CannotBeLaterToday() As String
            Get
                Return ResourceManager.GetString("CannotBeLaterToday", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property CannotChangeWebUserToNormal() As String
            Get
                Return ResourceManager.GetString("CannotChangeWebUserToNormal", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property CannotCreateViewForInactiveDepartment() As String
            Get
                Return ResourceManager.GetString("CannotCreateViewForInactiveDepartment", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property CannotUploadExecutableFile() As String
            Get
                Return ResourceManager.GetString("CannotUploadExecutableFile", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property City_Required() As String
            Get
                Return ResourceManager.GetString("City_Required", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property CustomFieldCannotBePublic() As String
            Get
                Return ResourceManager.GetString("CustomFieldCannotBePublic", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property CustomFieldCannotBeRequired() As String
            Get
                Return ResourceManager.GetString("CustomFieldCannotBeRequired", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property CustomFieldEditorTypeIsReadonly() As String
            Get
                Return ResourceManager.GetString("CustomFieldEditorTypeIsReadonly", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property CustomFieldLocationIsReadony() As String
            Get
                Return ResourceManager.GetString("CustomFieldLocationIsReadony", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Default_Meeting_Group_Required() As String
            Get
                Return ResourceManager.GetString("Default_Meeting_Group_Required", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Department_Access_Denied() As String
            Get
                Return ResourceManager.GetString("Department_Access_Denied", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Department_Not_Exists() As String
            Get
                Return ResourceManager.GetString("Department_Not_Exists", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property DepartmentCannotContainsWebUser() As String
            Get
                Return ResourceManager.GetString("DepartmentCannotContainsWebUser", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property DepartmentName_Not_Unique() As String
            Get
                Return ResourceManager.GetString("DepartmentName_Not_Unique", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Departments_Not_Exists() As String
            Get
                Return ResourceManager.GetString("Departments_Not_Exists", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Does_Not_Exists() As String
            Get
                Return ResourceManager.GetString("Does_Not_Exists", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Email_Not_Valid() As String
            Get
                Return ResourceManager.GetString("Email_Not_Valid", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Email_Required() As String
            Get
                Return ResourceManager.GetString("Email_Required", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Empty_Login_Or_Email() As String
            Get
                Return ResourceManager.GetString("Empty_Login_Or_Email", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property EndDateCannotEarlierStartDate() As String
            Get
                Return ResourceManager.GetString("EndDateCannotEarlierStartDate", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property File_Length_Limit() As String
            Get
                Return ResourceManager.GetString("File_Length_Limit", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property File_Length_Limit_180() As String
            Get
                Return ResourceManager.GetString("File_Length_Limit_180", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property FileNameContainsSpecialSymbols() As String
            Get
                Return ResourceManager.GetString("FileNameContainsSpecialSymbols", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property FirstName_Required() As String
            Get
                Return ResourceManager.GetString("FirstName_Required", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Incorrect_Prefix() As String
            Get
                Return ResourceManager.GetString("Incorrect_Prefix", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property IncorrectDateFormat() As String
            Get
                Return ResourceManager.GetString("IncorrectDateFormat", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Invalid_Email_Message() As String
            Get
                Return ResourceManager.GetString("Invalid_Email_Message", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Invalid_Workflow_Steps() As String
            Get
                Return ResourceManager.GetString("Invalid_Workflow_Steps", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ItemsShouldBeUnique() As String
            Get
                Return ResourceManager.GetString("ItemsShouldBeUnique", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property LastName_Required() As String
            Get
                Return ResourceManager.GetString("LastName_Required", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Listing_View_Cannot_Edit() As String
            Get
                Return ResourceManager.GetString("Listing_View_Cannot_Edit", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ListingView_Name_Cannot_Be_Empty() As String
            Get
                Return ResourceManager.GetString("ListingView_Name_Cannot_Be_Empty", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ListingView_Name_Is_Not_Unique() As String
            Get
                Return ResourceManager.GetString("ListingView_Name_Is_Not_Unique", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MakeInactiveOccupied() As String
            Get
                Return ResourceManager.GetString("MakeInactiveOccupied", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Max_Amount() As String
            Get
                Return ResourceManager.GetString("Max_Amount", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Max_File_Size_10() As String
            Get
                Return ResourceManager.GetString("Max_File_Size_10", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Max_File_Size_5() As String
            Get
                Return ResourceManager.GetString("Max_File_Size_5", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Min_Password_Length() As String
            Get
                Return ResourceManager.GetString("Min_Password_Length", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Multiple_Users_By_Email() As String
            Get
                Return ResourceManager.GetString("Multiple_Users_By_Email", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Must_Be_Less_Than() As String
            Get
                Return ResourceManager.GetString("Must_Be_Less_Than", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Must_Be_More_Than() As String
            Get
                Return ResourceManager.GetString("Must_Be_More_Than", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property NewPasswordLikeCurrent() As String
            Get
                Return ResourceManager.GetString("NewPasswordLikeCurrent", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property NoEmailForThisUserName() As String
            Get
                Return ResourceManager.GetString("NoEmailForThisUserName", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Not_Contains_Special_Simbols() As String
            Get
                Return ResourceManager.GetString("Not_Contains_Special_Simbols", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Not_Meeting_Group() As String
            Get
                Return ResourceManager.GetString("Not_Meeting_Group", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Not_Unique_Appointments() As String
            Get
                Return ResourceManager.GetString("Not_Unique_Appointments", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property NotAdvertisedPosition() As String
            Get
                Return ResourceManager.GetString("NotAdvertisedPosition", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property NotExtendedAdvertiseThroughTheEntireTerm() As String
            Get
                Return ResourceManager.GetString("NotExtendedAdvertiseThroughTheEntireTerm", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Old_Passwords_Equal() As String
            Get
                Return ResourceManager.GetString("Old_Passwords_Equal", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Parent_Department_Incorrect() As String
            Get
                Return ResourceManager.GetString("Parent_Department_Incorrect", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Password_Must_Contains_Alpha() As String
            Get
                Return ResourceManager.GetString("Password_Must_Contains_Alpha", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Password_Must_Contains_Numeric() As String
            Get
                Return ResourceManager.GetString("Password_Must_Contains_Numeric", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Password_Must_Contains_Numeric_Or_Special() As String
            Get
                Return ResourceManager.GetString("Password_Must_Contains_Numeric_Or_Special", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Password_Must_Contains_Special() As String
            Get
                Return ResourceManager.GetString("Password_Must_Contains_Special", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Password_Must_Contains_Upper_Lower_Case() As String
            Get
                Return ResourceManager.GetString("Password_Must_Contains_Upper_Lower_Case", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Password_Not_Confirmed() As String
            Get
                Return ResourceManager.GetString("Password_Not_Confirmed", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property PhoneNumber_Incorrect_Format() As String
            Get
                Return ResourceManager.GetString("PhoneNumber_Incorrect_Format", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property PhoneNumber_Is_Missing() As String
            Get
                Return ResourceManager.GetString("PhoneNumber_Is_Missing", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property PleaseCompleteYourReviewBeforeScheduleApplication() As String
            Get
                Return ResourceManager.GetString("PleaseCompleteYourReviewBeforeScheduleApplication", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property PleaseFillInFinalRecommendations() As String
            Get
                Return ResourceManager.GetString("PleaseFillInFinalRecommendations", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property PleaseFillInFinalRecommendations2() As String
            Get
                Return ResourceManager.GetString("PleaseFillInFinalRecommendations2", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property PleaseSelectPositions() As String
            Get
                Return ResourceManager.GetString("PleaseSelectPositions", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Position_Delete_Linked_To_Others() As String
            Get
                Return ResourceManager.GetString("Position_Delete_Linked_To_Others", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Positions_Have_Incorrect_Dates() As String
            Get
                Return ResourceManager.GetString("Positions_Have_Incorrect_Dates", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Positions_not_accepted() As String
            Get
                Return ResourceManager.GetString("Positions_not_accepted", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Prefix_Required() As String
            Get
                Return ResourceManager.GetString("Prefix_Required", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property PrimaryIsMissing() As String
            Get
                Return ResourceManager.GetString("PrimaryIsMissing", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property PrimaryPhoneNumber_Is_Missing() As String
            Get
                Return ResourceManager.GetString("PrimaryPhoneNumber_Is_Missing", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Qualification_Access_Denied() As String
            Get
                Return ResourceManager.GetString("Qualification_Access_Denied", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Qualification_Name_Cannot_Be_Empty() As String
            Get
                Return ResourceManager.GetString("Qualification_Name_Cannot_Be_Empty", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Qualification_Name_Is_Not_Unique() As String
            Get
                Return ResourceManager.GetString("Qualification_Name_Is_Not_Unique", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RecommendSelectedItems() As String
            Get
                Return ResourceManager.GetString("RecommendSelectedItems", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Remark_Required() As String
            Get
                Return ResourceManager.GetString("Remark_Required", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Required() As String
            Get
                Return ResourceManager.GetString("Required", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Select_Several_AppointedBy() As String
            Get
                Return ResourceManager.GetString("Select_Several_AppointedBy", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Send_Term_Expiration_Alert_Validation_Error() As String
            Get
                Return ResourceManager.GetString("Send_Term_Expiration_Alert_Validation_Error", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Should_Be_Unique() As String
            Get
                Return ResourceManager.GetString("Should_Be_Unique", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Should_Contains_Only_Chars() As String
            Get
                Return ResourceManager.GetString("Should_Contains_Only_Chars", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Should_Contains_Only_Numbers() As String
            Get
                Return ResourceManager.GetString("Should_Contains_Only_Numbers", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShouldNotContainSemicolonAndColon() As String
            Get
                Return ResourceManager.GetString("ShouldNotContainSemicolonAndColon", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property State_Required() As String
            Get
                Return ResourceManager.GetString("State_Required", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Status_Required() As String
            Get
                Return ResourceManager.GetString("Status_Required", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Step_Access_Denied() As String
            Get
                Return ResourceManager.GetString("Step_Access_Denied", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Step_Who_Check() As String
            Get
                Return ResourceManager.GetString("Step_Who_Check", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property String_Should_Be_Shorter() As String
            Get
                Return ResourceManager.GetString("String_Should_Be_Shorter", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SwornInDate_Required() As String
            Get
                Return ResourceManager.GetString("SwornInDate_Required", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TermBreakDuration_Is_Required() As String
            Get
                Return ResourceManager.GetString("TermBreakDuration_Is_Required", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TermBreakDuration_Is_Required_Null() As String
            Get
                Return ResourceManager.GetString("TermBreakDuration_Is_Required_Null", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TermDurationTermLimitIncorrect() As String
            Get
                Return ResourceManager.GetString("TermDurationTermLimitIncorrect", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TrackingInfo_ResetToStageNumber_NotExists() As String
            Get
                Return ResourceManager.GetString("TrackingInfo_ResetToStageNumber_NotExists", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Unique_Position() As String
            Get
                Return ResourceManager.GetString("Unique_Position", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property User_Account_Access_Denied() As String
            Get
                Return ResourceManager.GetString("User_Account_Access_Denied", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property User_Cannot_Be_SwornBy() As String
            Get
                Return ResourceManager.GetString("User_Cannot_Be_SwornBy", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property User_Login_Not_Unique() As String
            Get
                Return ResourceManager.GetString("User_Login_Not_Unique", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property User_Not_Exists() As String
            Get
                Return ResourceManager.GetString("User_Not_Exists", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property User_Not_Found() As String
            Get
                Return ResourceManager.GetString("User_Not_Found", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property UserDepartmentOnlyOnePrime() As String
            Get
                Return ResourceManager.GetString("UserDepartmentOnlyOnePrime", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property UserDepartmentPermissionsForNonMeetingGroupFailed() As String
            Get
                Return ResourceManager.GetString("UserDepartmentPermissionsForNonMeetingGroupFailed", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property UserName_Not_Unique() As String
            Get
                Return ResourceManager.GetString("UserName_Not_Unique", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property UserName_Required() As String
            Get
                Return ResourceManager.GetString("UserName_Required", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property View_Names_Is_Not_Unique() As String
            Get
                Return ResourceManager.GetString("View_Names_Is_Not_Unique", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property VoteDepartmentOrPositions() As String
            Get
                Return ResourceManager.GetString("VoteDepartmentOrPositions", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property VoteSelectedItem() As String
            Get
                Return ResourceManager.GetString("VoteSelectedItem", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property WorkflowStepsDoesNotContainDefaultSteps() As String
            Get
                Return ResourceManager.GetString("WorkflowStepsDoesNotContainDefaultSteps", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property YouCanCompleteOnlyInProgressStep() As String
            Get
                Return ResourceManager.GetString("YouCanCompleteOnlyInProgressStep", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property YouCannotChangeApplicationStatusToInReview() As String
            Get
                Return ResourceManager.GetString("YouCannotChangeApplicationStatusToInReview", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property YouCannotCompleteThisStep() As String
            Get
                Return ResourceManager.GetString("YouCannotCompleteThisStep", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property YouCannotResetWorkflowForThisApplication() As String
            Get
                Return ResourceManager.GetString("YouCannotResetWorkflowForThisApplication", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property YouCannotSaveRemarkForOneOfQualification() As String
            Get
                Return ResourceManager.GetString("YouCannotSaveRemarkForOneOfQualification", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property YouCannotUpdateWorkflowStatus() As String
            Get
                Return ResourceManager.GetString("YouCannotUpdateWorkflowStatus", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property YouShouldChangeApplicationStatusToCompleteThisStep() As String
            Get
                Return ResourceManager.GetString("YouShouldChangeApplicationStatusToCompleteThisStep", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Zip_Required() As String
            Get
                Return ResourceManager.GetString("Zip_Required", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
