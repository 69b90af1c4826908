' Presentation model for one workflow step of a category. It is built from a CategoryWorkItemRow,
' written back with FillInto, checked against sibling steps by CheckValidation, and tested against
' a meeting document's custom fields by ShouldBeInWorkflow. The constructor reduces the row's
' several optional filter columns to a single TypedLookup. Errors returned by CheckValidation are
' separate from the IDataErrorInfo members, which only relay what ErrorTracker holds.
Imports System.ComponentModel
Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.PresentationModels.MeetingDocModels
Imports Newtonsoft.Json

Namespace Models.PresentationModels.CategoryWorkItemModels
    Public Class CategoryWorkItemModel
        Implements IDataErrorInfo

        Public Property ID As Integer
        Public Property User As Lookup
        Public Property Department As MeetingGroupLookupModel
        Public Property SpecialDestination As WorkItemSpecialDestination
        Public Property StageNum As Byte
        Public Property Description As String
        Public Property Instructions As String
        Public Property WorkItemType As M2Common.WorkItemType
        ''' <summary>
        ''' Starts as an empty TypedLookup, so Filter is set even when the row has no filter column
        ''' or the parameterless constructor is used.
        ''' </summary>
        Public Property Filter As New TypedLookup
        ''' <summary>
        ''' When True, CheckValidation skips every rule and returns an empty list.
        ''' </summary>
        Public Property WasDeleted As Boolean

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Each nullable column is tested before it is read, because the typed row's properties
        ''' throw on DBNull. Some checks use IsNull with the column name instead of the generated
        ''' Is…Null methods. A department loaded this way is always marked IsMeetingGroup = True.
        ''' </summary>
        Public Sub New(model As CategoryWorkItemRow)
            ID = model.CategoryWorkItemID
            If Not model.IsUserIDNull Then
                User = New LookupModels.Lookup(model.UserID)
            End If
            If Not model.IsDepartmentIDNull Then
                Me.Department = New MeetingGroupLookupModel With {.ID = model.DepartmentID, .IsMeetingGroup = True}
            End If
            If model.IsSpecialDestinationNull Then
                ' A null column maps to 0, which CheckValidation treats as having no special
                ' destination.
                SpecialDestination = 0
            Else
                SpecialDestination = Enums.LegacyStuff.SpecialDestinationFromString(model.SpecialDestination)
            End If
            If Not model.IsNull("StageNum") Then
                StageNum = model.StageNum
            End If
            If Not model.IsNull("Description") Then
                Description = model.Description
            End If
            If Not model.IsInstructionsNull Then
                Instructions = model.Instructions
            End If
            If Not model.IsNull("WorkItemTypeID") Then
                WorkItemType = model.WorkItemTypeID
            End If

            ' The first non-null column wins, in this order: ResolutionCategory, FromDepartment,
            ' Project, FunctionalCategory, LegiFileType, LegiLookup. For example, a row with both
            ' ProjectID and LegiFileTypeID set yields a Project filter.
            If Not model.IsResolutionCategoryIDNull Then
                Filter = New TypedLookup(model.ResolutionCategoryID, MinuteTraqMisc.Enums.M2Table.ResolutionCategory)
            ElseIf Not model.IsFromDepartmentIDNull Then
                Filter = New TypedLookup(model.FromDepartmentID, MinuteTraqMisc.Enums.M2Table.Department)
            ElseIf Not model.IsProjectIDNull Then
                Filter = New TypedLookup(model.ProjectID, MinuteTraqMisc.Enums.M2Table.Project)
            ElseIf Not model.IsFunctionalCategoryIDNull Then
                Filter = New TypedLookup(model.FunctionalCategoryID, MinuteTraqMisc.Enums.M2Table.FunctionalCategory)
            ElseIf Not model.IsLegiFileTypeIDNull Then
                Filter = New TypedLookup(model.LegiFileTypeID, MinuteTraqMisc.Enums.M2Table.LegiFileType)
            ElseIf Not model.IsNull("LegiLookupID") Then
                ' LegiLookupID is read by column name and converted with CInt.
                Filter = New TypedLookup(CInt(model("LegiLookupID")), MinuteTraqMisc.Enums.M2Table.LegiLookup)
            End If
        End Sub

        Public Sub FillInto(dbRow As CategoryWorkItemRow, ignoreFilter As Boolean)
            ' An empty or missing User or Department is written as a database null rather than an
            ' ID.
            If User.IsNullOrEmpty() Then
                dbRow.SetUserIDNull()
            Else
                dbRow.UserID = User.IDInt
            End If
            If Department.IsNullOrEmpty() Then
                dbRow.SetDepartmentIDNull()
            Else
                dbRow.DepartmentID = Department.IDInt
            End If

            ' Always written through LegacyStuff, the reverse of the string-to-enum conversion in
            ' the row constructor, so 0 round-trips through SpecialDestinationToString.
            dbRow.SpecialDestination = Enums.LegacyStuff.SpecialDestinationToString(SpecialDestination)

            dbRow.StageNum = StageNum
            dbRow.Description = Description
            dbRow.Instructions = Instructions
            ' The enum is stored as a byte, so its value must fit in 0 to 255.
            dbRow.WorkItemTypeID = CByte(WorkItemType)

            If Not ignoreFilter Then
                Throw New NotImplementedException()
            End If
        End Sub


        Public Function CheckValidation(otherItems As IEnumerable(Of CategoryWorkItemModel)) As IEnumerable(Of CategoryWorkItemError)
            Dim validationErrors As New List(Of CategoryWorkItemError)
            If WasDeleted Then
                Return validationErrors
            End If
            ' At least one destination is required: a user, a department, or a nonzero special
            ' destination.
            If User.IsNullOrEmpty() AndAlso Department.IsNullOrEmpty() AndAlso SpecialDestination = 0 Then
                validationErrors.Add(New CategoryWorkItemError(Me, "", "Group or User is a Required Field"))
            End If
            If StageNum = 0 Then
                validationErrors.Add(New CategoryWorkItemError(Me, "StageNum", "Stage Num is a Required Field"))
            End If
            If Util.IsNullOrEmptyOrWhitespace(Description) Then
                validationErrors.Add(New CategoryWorkItemError(Me, "Description", "Default Description is a required field"))
            End If
            ' The two rules are paired. A Meeting step without TargetMeeting needs a department
            ' flagged IsMeetingGroup, so a Meeting step assigned only to a user fails. A
            ' TargetMeeting destination in turn demands the Meeting type.
            If WorkItemType = WorkItemType.Meeting AndAlso Not SpecialDestination = WorkItemSpecialDestination.TargetMeeting Then
                If Department.IsNullOrEmpty() OrElse Not Department.IsMeetingGroup Then
                    validationErrors.Add(New CategoryWorkItemError(Me, "WorkItemType", "You can NOT assign Meetings to Non-Meeting Groups or Users."))
                End If
            ElseIf SpecialDestination = WorkItemSpecialDestination.TargetMeeting AndAlso WorkItemType <> WorkItemType.Meeting Then
                validationErrors.Add(New CategoryWorkItemError(Me, "WorkItemType", "Target Meeting MUST be a 'Meeting' type of work item."))
            End If

            ' Counts items in otherItems that are eSignature steps with a Filter equal to this
            ' one's. One match passes; two or more add the error.
            If WorkItemType = WorkItemType.eSignature AndAlso (From ii In otherItems
                                                            Where ii.WorkItemType = WorkItemType.eSignature AndAlso
                                                              ii.Filter.Equals(Filter)).Count() > 1 Then
                validationErrors.Add(New CategoryWorkItemError(Me, "WorkItemType", "You may not add more than one eSignature step to your workflow."))
            End If

            Return validationErrors
        End Function


        ''' <summary>
        ''' Only valid for LegiLookup filters; any other table type throws. It returns True on the
        ''' first single-select field whose value ID equals Filter.ID, or the first multi-select
        ''' field containing that ID. Otherwise it returns False.
        ''' </summary>
        Public Function ShouldBeInWorkflow(customFields As MeetingDocCustomFieldsModel) As Boolean
            If Filter.TableType <> MinuteTraqMisc.Enums.M2Table.LegiLookup Then Throw New Exception("This method is only implemented for lookup values")

            For Each c In customFields.Lookup
                ' IDOrDefault(0) turns a missing value into 0, so a Filter.ID of 0 would match an
                ' empty lookup field.
                If FieldValueOrDefault(c).IDOrDefault(0) = Filter.ID Then
                    Return True
                End If
            Next
            For Each c In customFields.MultiSelect
                If FieldValueOrDefault(c).Ne().Any(Function(v) v.ID = Filter.ID) Then
                    Return True
                End If
            Next
            Return False
        End Function

#Region "IDataErrorInfo"
        ''' <summary>
        ''' Kept out of JSON serialization, so the tracker's state is not sent or restored with the
        ''' model.
        ''' </summary>
        <JsonIgnore()>
        Public Property ErrorTracker As New ErrorTracker(Of CategoryWorkItemModel)

        Public ReadOnly Property [Error] As String Implements IDataErrorInfo.Error
            Get
                Return ErrorTracker.Error
            End Get
        End Property

        ''' <summary>
        ''' Per-column messages come from ErrorTracker.DataErrorItem, keyed by the column name that
        ''' the binding passes in.
        ''' </summary>
        Public ReadOnly Property Item(columnName As String) As String Implements IDataErrorInfo.Item
            Get
                Return ErrorTracker.DataErrorItem(columnName)
            End Get
        End Property
#End Region
    End Class
End Namespace
