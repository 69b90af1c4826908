Option Strict Off
Option Explicit On

Partial Public Class DB_1_0
    Inherits Global.System.Data.DataSet
    Implements ILookupResolver
    
    Partial Public Class ResolutionDataTable
        Inherits Global.System.Data.TypedTableBase(Of ResolutionRow)
        
        Private columnResolutionID As Global.System.Data.DataColumn
        
        Private columnLegiFileTypeID As Global.System.Data.DataColumn
        
        Private columnTitle As Global.System.Data.DataColumn
        
        Private columnShortTitle As Global.System.Data.DataColumn
        
        Private columnMeetingGroupID As Global.System.Data.DataColumn
        
        Private columnMeetingID As Global.System.Data.DataColumn
        
        Private columnDepartmentID As Global.System.Data.DataColumn
        
        Private columnResolutionCategoryID As Global.System.Data.DataColumn
        
        Private columnInitiatorUserID As Global.System.Data.DataColumn
        
        Private columnPreparerUserID As Global.System.Data.DataColumn
        
        Private columnUserText1 As Global.System.Data.DataColumn
        
        Private columnUserText2 As Global.System.Data.DataColumn
        
        Private columnUserLookup1 As Global.System.Data.DataColumn
        
        Private columnUserLookup2 As Global.System.Data.DataColumn
        
        Private columnUserLookup3 As Global.System.Data.DataColumn
        
        Private columnUserLookup4 As Global.System.Data.DataColumn
        
        Private columnUserDate1 As Global.System.Data.DataColumn
        
        Private columnUserDate2 As Global.System.Data.DataColumn
        
        Private columnUserUser1 As Global.System.Data.DataColumn
        
        Private columnUserUser2 As Global.System.Data.DataColumn
        
        Private columnUserDept1 As Global.System.Data.DataColumn
        
        Private columnUserDept2 As Global.System.Data.DataColumn
        
        Private columnFileFormat As Global.System.Data.DataColumn
        
        Private columnFileUpdated As Global.System.Data.DataColumn
        
        Private columnFileData As Global.System.Data.DataColumn
        
        Private columnFileFormatDiscussion As Global.System.Data.DataColumn
        
        Private columnFileUpdatedDiscussion As Global.System.Data.DataColumn
        
        Private columnFileDataDiscussion As Global.System.Data.DataColumn
        
        Private columnFileFormatComments As Global.System.Data.DataColumn
        
        Private columnFileUpdatedComments As Global.System.Data.DataColumn
        
        Private columnFileDataComments As Global.System.Data.DataColumn
        
        Private columnTrackChanges As Global.System.Data.DataColumn
        
        Private columnSubmitted As Global.System.Data.DataColumn
        
        Private columnAdopted As Global.System.Data.DataColumn
        
        Private columnAbandoned As Global.System.Data.DataColumn
        
        Private columnFileCompleted As Global.System.Data.DataColumn
        
        Private columnRevisionNum As Global.System.Data.DataColumn
        
        Private columnFinImpDescription As Global.System.Data.DataColumn
        
        Private columnFinImpAffectsBudget As Global.System.Data.DataColumn
        
        Private columnResolutionNum As Global.System.Data.DataColumn
        
        Private columnResolutionNumDate As Global.System.Data.DataColumn
        
        Private columnResolutionNumFormatted As Global.System.Data.DataColumn
        
        Private columnResolutionStatusID As Global.System.Data.DataColumn
        
        Private columnConfidential As Global.System.Data.DataColumn
        
        Private columnLocked As Global.System.Data.DataColumn
        
        Private columnLockedUserID As Global.System.Data.DataColumn
        
        Private columnClerkLocked As Global.System.Data.DataColumn
        
        Private columnClerkLockedUserID As Global.System.Data.DataColumn
        
        Private columnClerkLockedMeetingID As Global.System.Data.DataColumn
        
        Private columnSuperLocked As Global.System.Data.DataColumn
        
        Private columnVotePassBasisID As Global.System.Data.DataColumn
        
        Private columnCreated As Global.System.Data.DataColumn
        
        Private columnUpdated As Global.System.Data.DataColumn
        
        Private columnUpdatedUserID As Global.System.Data.DataColumn
        
        Private columnUserMultiSelect1 As Global.System.Data.DataColumn
        
        Private columnUserMultiSelect2 As Global.System.Data.DataColumn
        
        Private columnUserMultiSelect3 As Global.System.Data.DataColumn
        
        Private columnUserMultiSelect4 As Global.System.Data.DataColumn
        
        Private columnDataColumn1 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property ClerkLockedMeetingIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClerkLockedMeetingID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SuperLockedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuperLocked
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property VotePassBasisIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVotePassBasisID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UpdatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpdated
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UpdatedUserIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpdatedUserID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UserMultiSelect1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserMultiSelect1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UserMultiSelect2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserMultiSelect2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UserMultiSelect3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserMultiSelect3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UserMultiSelect4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserMultiSelect4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DataColumn1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ResolutionRow
            Get
                Return CType(Me.Rows(index),ResolutionRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ResolutionRowChanging As ResolutionRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ResolutionRowChanged As ResolutionRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ResolutionRowDeleting As ResolutionRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ResolutionRowDeleted As ResolutionRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddResolutionRow(ByVal row As ResolutionRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddResolutionRow(ByVal parentLegiFileTypeRowByLegiFileTypeResolution As LegiFileTypeRow, ByVal Title As String, ByVal ShortTitle As String, ByVal parentDepartmentRowByDepartmentResolution_MeetingGroup As DepartmentRow, ByVal parentMeetingRowByMeetingResolution As MeetingRow, ByVal parentDepartmentRowByDepartmentResolution As DepartmentRow, ByVal parentResolutionCategoryRowByResolutionCategoryResolution As ResolutionCategoryRow, ByVal InitiatorUserID As Integer, ByVal PreparerUserID As Integer, ByVal UserText1 As String, ByVal UserText2 As String, ByVal parentLegiLookupRowByLegiLookupResolution1 As LegiLookupRow, ByVal parentLegiLookupRowByLegiLookupResolution2 As LegiLookupRow, ByVal parentLegiLookupRowByLegiLookupResolution3 As LegiLookupRow, ByVal parentLegiLookupRowByLegiLookupResolution4 As LegiLookupRow, ByVal UserDate1 As Date, ByVal UserDate2 As Date, ByVal UserUser1 As Integer, ByVal UserUser2 As Integer, ByVal UserDept1 As Integer, ByVal UserDept2 As Integer, ByVal FileFormat As String, ByVal FileUpdated As Date, ByVal FileData() As Byte, ByVal FileFormatDiscussion As String, ByVal FileUpdatedDiscussion As Date, ByVal FileDataDiscussion() As Byte, ByVal FileFormatComments As String, ByVal FileUpdatedComments As Date, ByVal FileDataComments() As Byte, ByVal TrackChanges As Boolean, ByVal Submitted As Date, ByVal Adopted As Date, ByVal Abandoned As Date, ByVal FileCompleted As Date, ByVal RevisionNum As Short, ByVal FinImpDescription As String, ByVal FinImpAffectsBudget As Boolean, ByVal ResolutionNum As Long, ByVal ResolutionNumDate As Date, ByVal ResolutionNumFormatted As String, ByVal parentResolutionStatusRowByResolutionStatusResolution As ResolutionStatusRow, ByVal Confidential As Boolean, ByVal Locked As Date, ByVal LockedUserID As Integer, ByVal ClerkLocked As Date, ByVal ClerkLockedUserID As Integer, ByVal ClerkLockedMeetingID As Integer, ByVal SuperLocked As Boolean, ByVal parentVotePassBasisRowByFK_VotePassBasis_Resolution As VotePassBasisRow, ByVal Created As Date, ByVal Updated As Date, ByVal UpdatedUserID As Integer, ByVal UserMultiSelect1 As Short, ByVal UserMultiSelect2 As Short, ByVal UserMultiSelect3 As Short, ByVal UserMultiSelect4 As Short, ByVal DataColumn1 As String) As ResolutionRow
            Dim rowResolutionRow As ResolutionRow = CType(Me.NewRow,ResolutionRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, Title, ShortTitle, Nothing, Nothing, Nothing, Nothing, InitiatorUserID, PreparerUserID, UserText1, UserText2, Nothing, Nothing, Nothing, Nothing, UserDate1, UserDate2, UserUser1, UserUser2, UserDept1, UserDept2, FileFormat, FileUpdated, FileData, FileFormatDiscussion, FileUpdatedDiscussion, FileDataDiscussion, FileFormatComments, FileUpdatedComments, FileDataComments, TrackChanges, Submitted, Adopted, Abandoned, FileCompleted, RevisionNum, FinImpDescription, FinImpAffectsBudget, ResolutionNum, ResolutionNumDate, ResolutionNumFormatted, Nothing, Confidential, Locked, LockedUserID, ClerkLocked, ClerkLockedUserID, ClerkLockedMeetingID, SuperLocked, Nothing, Created, Updated, UpdatedUserID, UserMultiSelect1, UserMultiSelect2, UserMultiSelect3, UserMultiSelect4, DataColumn1}
            If (Not (parentLegiFileTypeRowByLegiFileTypeResolution) Is Nothing) Then
                columnValuesArray(1) = parentLegiFileTypeRowByLegiFileTypeResolution(0)
            End If
            If (Not (parentDepartmentRowByDepartmentResolution_MeetingGroup) Is Nothing) Then
                columnValuesArray(4) = parentDepartmentRowByDepartmentResolution_MeetingGroup(0)
            End If
            If (Not (parentMeetingRowByMeetingResolution) Is Nothing) Then
                columnValuesArray(5) = parentMeetingRowByMeetingResolution(0)
            End If
            If (Not (parentDepartmentRowByDepartmentResolution) Is Nothing) Then
                columnValuesArray(6) = parentDepartmentRowByDepartmentResolution(0)
            End If
            If (Not (parentResolutionCategoryRowByResolutionCategoryResolution) Is Nothing) Then
                columnValuesArray(7) = parentResolutionCategoryRowByResolutionCategoryResolution(0)
            End If
            If (Not (parentLegiLookupRowByLegiLookupResolution1) Is Nothing) Then
                columnValuesArray(12) = parentLegiLookupRowByLegiLookupResolution1(0)
            End If
            If (Not (parentLegiLookupRowByLegiLookupResolution2) Is Nothing) Then
                columnValuesArray(13) = parentLegiLookupRowByLegiLookupResolution2(0)
            End If
            If (Not (parentLegiLookupRowByLegiLookupResolution3) Is Nothing) Then
                columnValuesArray(14) = parentLegiLookupRowByLegiLookupResolution3(0)
            End If
            If (Not (parentLegiLookupRowByLegiLookupResolution4) Is Nothing) Then
                columnValuesArray(15) = parentLegiLookupRowByLegiLookupResolution4(0)
            End If
            If (Not (parentResolutionStatusRowByResolutionStatusResolution) Is Nothing) Then
                columnValuesArray(42) = parentResolutionStatusRowByResolutionStatusResolution(0)
            End If
            If (Not (parentVotePassBasisRowByFK_VotePassBasis_Resolution) Is Nothing) Then
                columnValuesArray(50) = parentVotePassBasisRowByFK_VotePassBasis_Resolution(0)
            End If
            rowResolutionRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowResolutionRow)
            Return rowResolutionRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByResolutionID(ByVal ResolutionID As Long) As ResolutionRow
            Return CType(Me.Rows.Find(New Object() {ResolutionID}),ResolutionRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ResolutionDataTable = CType(MyBase.Clone,ResolutionDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ResolutionDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnResolutionID = MyBase.Columns("ResolutionID")
            Me.columnLegiFileTypeID = MyBase.Columns("LegiFileTypeID")
            Me.columnTitle = MyBase.Columns("Title")
            Me.columnShortTitle = MyBase.Columns("ShortTitle")
            Me.columnMeetingGroupID = MyBase.Columns("MeetingGroupID")
            Me.columnMeetingID = MyBase.Columns("MeetingID")
            Me.columnDepartmentID = MyBase.Columns("DepartmentID")
            Me.columnResolutionCategoryID = MyBase.Columns("ResolutionCategoryID")
            Me.columnInitiatorUserID = MyBase.Columns("InitiatorUserID")
            Me.columnPreparerUserID = MyBase.Columns("PreparerUserID")
            Me.columnUserText1 = MyBase.Columns("UserText1")
            Me.columnUserText2 = MyBase.Columns("UserText2")
            Me.columnUserLookup1 = MyBase.Columns("UserLookup1")
            Me.columnUserLookup2 = MyBase.Columns("UserLookup2")
            Me.columnUserLookup3 = MyBase.Columns("UserLookup3")
            Me.columnUserLookup4 = MyBase.Columns("UserLookup4")
            Me.columnUserDate1 = MyBase.Columns("UserDate1")
            Me.columnUserDate2 = MyBase.Columns("UserDate2")
            Me.columnUserUser1 = MyBase.Columns("UserUser1")
            Me.columnUserUser2 = MyBase.Columns("UserUser2")
            Me.columnUserDept1 = MyBase.Columns("UserDept1")
            Me.columnUserDept2 = MyBase.Columns("UserDept2")
            Me.columnFileFormat = MyBase.Columns("FileFormat")
            Me.columnFileUpdated = MyBase.Columns("FileUpdated")
            Me.columnFileData = MyBase.Columns("FileData")
            Me.columnFileFormatDiscussion = MyBase.Columns("FileFormatDiscussion")
            Me.columnFileUpdatedDiscussion = MyBase.Columns("FileUpdatedDiscussion")
            Me.columnFileDataDiscussion = MyBase.Columns("FileDataDiscussion")
            Me.columnFileFormatComments = MyBase.Columns("FileFormatComments")
            Me.columnFileUpdatedComments = MyBase.Columns("FileUpdatedComments")
            Me.columnFileDataComments = MyBase.Columns("FileDataComments")
            Me.columnTrackChanges = MyBase.Columns("TrackChanges")
            Me.columnSubmitted = MyBase.Columns("Submitted")
            Me.columnAdopted = MyBase.Columns("Adopted")
            Me.columnAbandoned = MyBase.Columns("Abandoned")
            Me.columnFileCompleted = MyBase.Columns("FileCompleted")
            Me.columnRevisionNum = MyBase.Columns("RevisionNum")
            Me.columnFinImpDescription = MyBase.Columns("FinImpDescription")
            Me.columnFinImpAffectsBudget = MyBase.Columns("FinImpAffectsBudget")
            Me.columnResolutionNum = MyBase.Columns("ResolutionNum")
            Me.columnResolutionNumDate = MyBase.Columns("ResolutionNumDate")
            Me.columnResolutionNumFormatted = MyBase.Columns("ResolutionNumFormatted")
            Me.columnResolutionStatusID = MyBase.Columns("ResolutionStatusID")
            Me.columnConfidential = MyBase.Columns("Confidential")
            Me.columnLocked = MyBase.Columns("Locked")
            Me.columnLockedUserID = MyBase.Columns("LockedUserID")
            Me.columnClerkLocked = MyBase.Columns("ClerkLocked")
            Me.columnClerkLockedUserID = MyBase.Columns("ClerkLockedUserID")
            Me.columnClerkLockedMeetingID = MyBase.Columns("ClerkLockedMeetingID")
            Me.columnSuperLocked = MyBase.Columns("SuperLocked")
            Me.columnVotePassBasisID = MyBase.Columns("VotePassBasisID")
            Me.columnCreated = MyBase.Columns("Created")
            Me.columnUpdated = MyBase.Columns("Updated")
            Me.columnUpdatedUserID = MyBase.Columns("UpdatedUserID")
            Me.columnUserMultiSelect1 = MyBase.Columns("UserMultiSelect1")
            Me.columnUserMultiSelect2 = MyBase.Columns("UserMultiSelect2")
            Me.columnUserMultiSelect3 = MyBase.Columns("UserMultiSelect3")
            Me.columnUserMultiSelect4 = MyBase.Columns("UserMultiSelect4")
            Me.columnDataColumn1 = MyBase.Columns("DataColumn1")
        End Sub
        
    End Class
    
End Class
