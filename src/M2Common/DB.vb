' Sets up a typed dataset with column defaults and helpers that are created on first use, a
' settings object that maps template-set setting rows onto its public fields by reflection, and an
' in-memory pool of lightweight rows with change tracking, merge rules and a JSON converter. The
' pool keeps rows in a list and also indexes them by table name and ID, so rows must enter through
' Add to be found by GetRow(id, tableName) and caught as duplicates. EnhancedDataSet refers to its
' primary row by ID and table name and looks it up again through that index. Option Compare Text
' makes the = and Select Case string comparisons here case-insensitive.
Option Compare Text

Imports System.Reflection
Imports System.Web.Script.Serialization
Imports M2Common.LiteModel

<Serializable()>
Public Class DB
	Inherits DB_1_0

	Private moDBUtil As DBUtil
	Private moResolutionComparer As ResolutionComparer
	Private moLetterItemComparer As LetterItemComparer

	Public Sub New()
		' With constraint enforcement off, the dataset does not check unique or foreign-key
		' constraints while rows are added or loaded.
		Me.EnforceConstraints = False


		' These DefaultValue settings fill any column that is left unset when a new row is created
		' from these tables.
		Me.Resolution.ResolutionStatusIDColumn.DefaultValue = Global.M2Common.ResolutionStatus.Draft
		Me.Resolution.RevisionNumColumn.DefaultValue = 0
		Me.Document.FileFormatColumn.DefaultValue = "txt"
		Me.Template.FileFormatColumn.DefaultValue = "txt"
		Me.Template.PredefinedTemplateColumn.DefaultValue = False
		Me.ResolutionApproval.ResolutionApprovalStatusIDColumn.DefaultValue = Global.M2Common.ResolutionApprovalStatus.Pending

		Me.PublicHearing.PublicHearingStatusIDColumn.DefaultValue = Global.M2Common.PublicHearingStatus.NewHearing
		Me.MinutesItem.GUIExpandedColumn.DefaultValue = False
		Me.AgendaItem.GUIExpandedColumn.DefaultValue = False
		Me.Minutes.MinutesStatusIDColumn.DefaultValue = Global.M2Common.MinutesStatus.Draft
		Me.Recipient.SendEmailColumn.DefaultValue = True
		Me.Communication.CommunicationStatusIDColumn.DefaultValue = Global.M2Common.CommunicationStatus.NewCommunication
		Me.ResolutionRecipient.SendLetterColumn.DefaultValue = False
		Me.LegalNotice.FileFormatColumn.DefaultValue = "txt"
		Me.LegalNotice.LegalNoticeStatusIDColumn.DefaultValue = Global.M2Common.LegalNoticeStatus.Draft
		Me.Letter.SendMailColumn.DefaultValue = False
		Me.Letter.SendEmailColumn.DefaultValue = False
		Me.Letter.SignOffColumn.DefaultValue = False
		Me.Recipient.SignOffColumn.DefaultValue = False


		Me.Project.ProjectTypeIDColumn.DefaultValue = Global.M2Common.ProjectType.Project
		Me.FunctionalCategory.FunctionalCategoryNameColumn.DefaultValue = String.Empty
		Me.FunctionalCategory.InactiveColumn.DefaultValue = False
		Me.UserAccount.UserTypeIDColumn.DefaultValue = Global.M2Common.UserType.NormalUser


		Me.Attachment.IncludeAgendaIDColumn.DefaultValue = AttachmentIncludeOptionX.None
		Me.Attachment.IncludeLetterIDColumn.DefaultValue = AttachmentIncludeOptionX.None

		Me.Attachment.AttachmentVisibilityIDColumn.DefaultValue = AttachmentVisibilityX.Internal

		Me.Task.TaskPriorityIDColumn.DefaultValue = Global.M2Common.TaskPriority.Normal
		Me.Task.TaskStatusIDColumn.DefaultValue = Global.M2Common.TaskStatus.NotStarted
		Me.Task.PercentCompletedColumn.DefaultValue = 0
	End Sub

	''' <summary>
	''' Deserialization goes only through the base constructor, so the column defaults set in New()
	''' are not applied on this path.
	''' </summary>
	Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
		MyBase.New(info, context)
	End Sub

	Public ReadOnly Property Util() As DBUtil
		Get
			' Created on the first access and bound to this dataset, then reused on every later
			' call.
			If moDBUtil Is Nothing Then moDBUtil = New DBUtil(Me)
			Return moDBUtil
		End Get
	End Property

	Public ReadOnly Property ResolutionComparer() As ResolutionComparer
		Get
			If moResolutionComparer Is Nothing Then moResolutionComparer = New ResolutionComparer(Me)
			Return moResolutionComparer
		End Get
	End Property

	''' <summary>
	''' Keys of the MinutesItemType lookup table, as the item type columns hold them.
	''' </summary>
	Public Enum lkupMinutesItemTypeKey As Byte
		Resolution = Global.M2Common.MinutesItemType.Resolution
	End Enum

	''' <summary>
	''' Bounds of the minutes statuses between the author's approval and the next step.
	''' </summary>
	Public Enum MinutesStatusKey As Byte
		Approved = Global.M2Common.MinutesStatus.AuthorApproved
		PostApproval = Global.M2Common.MinutesStatus.PhysicallySubmittedAtClerksOffice
	End Enum

	Public ReadOnly Property LetterItemComparer() As LetterItemComparer
		Get
			If moLetterItemComparer Is Nothing Then moLetterItemComparer = New LetterItemComparer(Me)
			Return moLetterItemComparer
		End Get
	End Property
End Class

Public Class TemplateSetSettings
	''' <summary>
	''' The template set whose setting rows are read and written; Save needs it set, and its table
	''' must belong to a DB dataset for the cast in Save to succeed.
	''' </summary>
	Private moTS As DB_1_0.TemplateSetRow

	Public AppendixWatermarkTopLeft As Boolean = False
	Public AppendixWatermarkTopRight As Boolean = True
	Public AppendixWatermarkBottomLeft As Boolean = False
	Public AppendixWatermarkBottomRight As Boolean = True

	Public AppendixWatermarkRightSide As Boolean = True

	Public AppendixWatermarkTopLeftFontSize As Single = 10
	Public AppendixWatermarkTopRightFontSize As Single = 10
	Public AppendixWatermarkBottomRightFontSize As Single = 10

	Public AppendixWatermarkMarginLeft As Single = 0.2
	Public AppendixWatermarkMarginTop As Single = 0.2

	Public AttachmentNumberingFormat As AttachmentNumberingFormat = AttachmentNumberingFormat.None
	Public AttachmentNumberingPrefix As String = "#"
	Public AttachmentNumberingSuffix As String = ""

	Public ExpandBookmarks As Integer = 10

	Public Sub New()
	End Sub

	''' <summary>
	''' When Load is False the fields keep their declared defaults until Load is called.
	''' </summary>
	Public Sub New(ByVal TemplateSet As DB_1_0.TemplateSetRow, ByVal Load As Boolean)
		moTS = TemplateSet
		If Load Then Me.Load()
	End Sub

	Public Sub Load()
		If moTS IsNot Nothing Then
			Dim oSettingsType As Type = Me.GetType

			' Each setting row names a public field through SettingName; rows with a null value,
			' or with a name that matches no field, leave the field at its current value.
			For Each oSetting In moTS.GetTemplateSetSettingRows
				If oSetting.IsSettingValueNull Then Continue For

				Dim foProp As FieldInfo = oSettingsType.GetField(oSetting.SettingName)
				If foProp IsNot Nothing Then
					' The match is on the field type's full name; for example a row
					' "AppendixWatermarkMarginLeft" = "0.2" lands in the System.Single case and
					' sets 0.2 whatever the current culture is.
					Select Case foProp.FieldType.FullName

						Case "System.String"
							foProp.SetValue(Me, oSetting.SettingValue)

						Case "System.Boolean"
							foProp.SetValue(Me, CBool(oSetting.SettingValue))

						Case "System.Single"
							foProp.SetValue(Me, Single.Parse(oSetting.SettingValue, Globalization.CultureInfo.InvariantCulture.NumberFormat))

						Case "System.Byte"
							foProp.SetValue(Me, CByte(oSetting.SettingValue))

						Case "System.Integer", "System.Int32"
							foProp.SetValue(Me, CInt(oSetting.SettingValue))

						Case "System.Int16"
							foProp.SetValue(Me, CShort(oSetting.SettingValue))

						Case "System.Long", "System.Int64"
							foProp.SetValue(Me, CLng(oSetting.SettingValue))

						Case "M2Common.AttachmentNumberingFormat"
							' Save writes an enum field with CStr, which gives its underlying
							' number, so the text is read back as a Byte and cast to the enum.
							foProp.SetValue(Me, CType(CByte(oSetting.SettingValue), AttachmentNumberingFormat))

						' A public field of any type without a case here makes Load throw once a
						' row for it holds a value, so a new field type needs a case.
						Case Else
							'exception
							Throw New Exception("Unhandled Type in loading TemplateSetSettings.")
					End Select
				End If
			Next
		End If
	End Sub

	Public Sub Save()
		Dim otsData As DB_1_0.TemplateSetSettingDataTable = CType(moTS.Table.DataSet, DB).TemplateSetSetting

		' Efficiency
		Dim aoProps() As FieldInfo = Me.GetType.GetFields
		For Each foProp In aoProps

			' Rows are keyed by template set ID plus field name; a missing row is created, so
			' after Save every public field has a row.
			Dim otsDataEntry = otsData.FindByTemplateSetIDSettingName(moTS.TemplateSetID, foProp.Name)
			If otsDataEntry Is Nothing Then
				otsData.AddTemplateSetSettingRow(moTS, foProp.Name, FormatSettingValue(foProp.GetValue(Me)))
			Else
				otsDataEntry.SettingValue = FormatSettingValue(foProp.GetValue(Me))
			End If
		Next
	End Sub

	''' <summary>
	''' Booleans come out as "True" or "False", which CBool in Load reads back.
	''' </summary>
	Private Function FormatSettingValue(ByVal oValue As Object) As String
		' Singles are written with the invariant culture to match Load.
		If TypeOf oValue Is Single Then Return DirectCast(oValue, Single).ToString(Globalization.CultureInfo.InvariantCulture.NumberFormat)
		Return CStr(oValue)
	End Function

	Public ReadOnly Property AttachmentNumberingSequential() As Boolean
		Get
			' True for either sequential format; None and any other value give False.
			Return (AttachmentNumberingFormat = AttachmentNumberingFormat.SequentialNumbers OrElse AttachmentNumberingFormat = AttachmentNumberingFormat.SequentialLetters)
		End Get
	End Property

End Class

<Serializable>
Public NotInheritable Class DataPool
	Inherits DataPoolBase(Of LiteRow)

	Public Sub New()
	End Sub

	''' <summary>
	''' The whole dataset is first converted to a pool, then merged under the same rules as Merge.
	''' </summary>
	Public Sub MergeDataset(ByVal ds As DB)
		Dim oPool As DataPool = APICompatabilityHelper.DBToDataPool(ds)
		Me.Merge(oPool)
	End Sub
End Class

<Serializable()>
Public MustInherit Class DataPoolBase(Of RowType As LiteRow)
	''' <summary>
	''' Holds every row in insertion order, including rows with an empty table name, which never
	''' enter the dictionary.
	''' </summary>
	Private moRows As New List(Of RowType)
	Private moRows_temp As List(Of RowType)	' temp var stores moRows when clearing unchanged rows
	''' <summary>
	''' Index from table name to ID to row, used for duplicate checks and for GetRow(id, tableName).
	''' </summary>
	Private moRowsDictionary As New Dictionary(Of String, Dictionary(Of Long, RowType))

	''' <summary>
	''' New unsaved rows use negative IDs; the next one is one below the smallest negative ID among
	''' rows of type T, e.g. IDs -1 and -3 give -4, and no negative IDs give -1.
	''' </summary>
	Public Function GetNextFreeNewRecordID(Of T As RowType)() As Integer
		Dim aSC = (From r In moRows.OfType(Of T)() Where r.IDNumber < 0
							Select r.IDNumber).ToArray
		If aSC.Length = 0 Then Return -1

		Dim iSC = aSC.Min
		Return CInt(iSC - 1)
	End Function

	''' <summary>
	''' Returns False for Nothing or for a row whose table and ID are already indexed; otherwise it
	''' switches on change tracking so later edits are recorded.
	''' </summary>
	Public Function Add(ByVal oRow As RowType) As Boolean
		If oRow Is Nothing Then Return False
		If ContainsRow(oRow) Then Return False

		oRow.TrackChanges = True
		moRows.Add(oRow)
		AddRowToDictionary(oRow)
		Return True
	End Function

	Private Sub AddRowToDictionary(ByVal oRow As RowType)
		If oRow Is Nothing Then Return
		If Util.Empty(oRow.TableName) Then ' Happens when deserializing
			Return
		Else
			Dim sTable As String = oRow.TableName
			If Not moRowsDictionary.ContainsKey(sTable) Then moRowsDictionary.Add(sTable, New Dictionary(Of Long, RowType))
			' If the ID is already in that table, the first row stays indexed.
			If Not moRowsDictionary(sTable).ContainsKey(oRow.IDNumber) Then moRowsDictionary(sTable).Add(oRow.IDNumber, oRow)
		End If
	End Sub

	Private Function ContainsRow(ByVal oRow As RowType) As Boolean
		If oRow Is Nothing Then Return False
		Return ContainsRow(oRow.IDNumber, oRow.TableName)
	End Function

	''' <summary>
	''' An empty table name always counts as absent, so such rows are never caught as duplicates.
	''' </summary>
	Private Function ContainsRow(ByVal id As Long, ByVal tableName As String) As Boolean
		If Util.Empty(tableName) Then ' Happens when deserializing
			Return False
		Else
			Return moRowsDictionary.ContainsKey(tableName) AndAlso moRowsDictionary(tableName).ContainsKey(id)
		End If
	End Function

	''' <summary>
	''' True if at least one row was added; the rest are skipped silently.
	''' </summary>
	Public Function Add(ByVal oRows As IEnumerable(Of RowType)) As Boolean
		Dim fAdded As Boolean
		For Each oRow In oRows
			If Add(oRow) Then fAdded = True
		Next
		Return fAdded
	End Function

	''' <summary>
	''' Scans the list linearly and returns the first row of type T with that ID, without looking at
	''' the table name.
	''' </summary>
	Public Function GetRow(Of T As LiteRow)(ByVal id As Integer) As T
		Return moRows.OfType(Of T).FirstOrDefault(Function(r) r.IDNumber = id)
	End Function

	Public Function GetRow(Of T As LiteRow)(ByVal id As Long, ByVal tableName As String) As T
		Dim aoRow As T = Nothing

		If ContainsRow(id, tableName) Then
			' TryCast yields Nothing when the indexed row is not of type T.
			aoRow = TryCast(moRowsDictionary(tableName)(id), T)
		End If
		Return aoRow
	End Function

	''' <summary>
	''' With no predicate this returns the first row of type T in insertion order.
	''' </summary>
	Public Function GetRow(Of T)(Optional ByVal oWhere As Func(Of T, Boolean) = Nothing) As T
		Return GetRows(Of T)(oWhere).FirstOrDefault
	End Function

	Public Function GetRows(Of T)(Optional ByVal oWhere As Func(Of T, Boolean) = Nothing) As IEnumerable(Of T)
		' The query is deferred over the list held at call time; ClearUnchangedRows swaps in a new
		' list, which an earlier result does not see.
		Dim iaSC = moRows.OfType(Of T)
		If oWhere IsNot Nothing Then iaSC = iaSC.Where(oWhere)
		Return iaSC
	End Function

	Public Function GetRows(Of T, S)(Optional ByVal oWhere As Func(Of T, Boolean) = Nothing, Optional ByVal oSort As Func(Of T, S) = Nothing, Optional ByVal fSortAscending As Boolean = True) As IEnumerable(Of T)
		Dim iaSC As IEnumerable(Of T) = moRows.OfType(Of T)
		If oWhere IsNot Nothing Then iaSC = iaSC.Where(oWhere)

		' Sorting happens only when a key selector is given; S is the type of the sort key.
		If oSort IsNot Nothing AndAlso fSortAscending Then iaSC = iaSC.OrderBy(oSort)
		If oSort IsNot Nothing AndAlso Not fSortAscending Then iaSC = iaSC.OrderByDescending(oSort)

		Return iaSC
	End Function

	Public Function GetUserRow(ByVal iUserID As Integer) As UserAccountRow
		Return GetRow(Of UserAccountRow)(iUserID)
	End Function

	Public Function GetUserRow(ByVal sUserLogin As String) As UserAccountRow
		Return GetRow(Of UserAccountRow)(Function(oUser) oUser.UserLogin = sUserLogin)
	End Function

	Public Function GetTranscriptRow(ByVal iTranscriptID As Integer) As TranscriptRow
		Return GetRow(Of TranscriptRow)(iTranscriptID)
	End Function

	Public Function GetMediaEncoderRow(ByVal id As Integer) As MediaEncoderRow
		Return GetRow(Of MediaEncoderRow)(id)
	End Function

	Public ReadOnly Property TableTypes() As IEnumerable(Of Type)
		Get
			Dim oList As New List(Of Type)
			' One type per distinct table name, taken from the first row of each group.
			For Each g In moRows.GroupBy(Function(r) r.TableName)
				oList.Add(g.First.GetType)
			Next
			Return oList
		End Get
	End Property

	''' <summary>
	''' The full list is kept so UndoClearUnchangedRows can restore it; the dictionary is left as it
	''' was, so removed rows are still found by GetRow(id, tableName) and still block Add.
	''' </summary>
	Public Sub ClearUnchangedRows()
		moRows_temp = New List(Of RowType)(moRows)
		moRows = moRows.Where(Function(r) r.HasChanges).ToList
	End Sub

	Public Function GetChanges() As DataPool
		Dim oPool As New DataPool
		' The new pool holds the same row objects, not copies; Add in that pool also turns on
		' their change tracking.
		oPool.Merge(moRows.Cast(Of LiteRow).ToArray())

		' Only the new pool is filtered; this pool keeps all its rows.
		oPool.ClearUnchangedRows()
		Return oPool
	End Function

	Public Sub UndoClearUnchangedRows()
		' Restores the list saved by the last ClearUnchangedRows, so it is meaningful only after
		' that call.
		moRows = moRows_temp
	End Sub

	Public Sub Merge(ByVal oPool As DataPoolBase(Of RowType))
		' Incoming rows pass CanMergeRow first; Add then still drops any whose table and ID are
		' already indexed.
		Add(oPool.moRows.Where(Function(r) CanMergeRow(r)))
	End Sub

	Public Sub Merge(ByVal ParamArray aRows() As RowType)
		Add(aRows.Where(Function(r) CanMergeRow(r)))
	End Sub

	Private Function CanMergeRow(ByVal oRow As LiteRow) As Boolean
		' An incoming row gets in when no equal pool row exists, or when the matching pool row has
		' no pending changes, so local edits are not overwritten.
		Dim oPoolRow As LiteRow = moRows.FirstOrDefault(Function(r) r.EqualsRow(oRow))

		If oPoolRow Is Nothing Then
			Return True
		Else
			Return Not oPoolRow.HasChanges
		End If
	End Function

	Public Sub AdjustTimeZones(ByVal oTimeZone As CSTimeZone.Win32TimeZone)
	End Sub

	''' <summary>
	''' The JSON shape is one property per table, named table name plus "Table", each holding an
	''' array of rows.
	''' </summary>
	Public Class DataPoolJsonSerializer
		Inherits JavaScriptConverter

		Public Overrides Function Deserialize(dictionary As IDictionary(Of String, Object), type As Type, serializer As JavaScriptSerializer) As Object
			Dim oPool As DataPool = Activator.CreateInstance(type)

			For Each sKey As String In dictionary.Keys
				If sKey.EndsWith("Table") Then
					' Keys that end in "Table" become row-array type names, e.g.
					' "UserAccountTable" gives "M2Common.LiteModel.UserAccountRow[]"; other keys
					' are ignored.
					Dim skType As Type = System.Type.GetType("M2Common.LiteModel." & sKey.Replace("Table", "Row[]"))
					Dim skJSON As String = SerializationHelper.ToJSON(dictionary(sKey))
					Dim oData As Object = SerializationHelper.FromJSONLateBound(skType, skJSON)
					' Rows are added through Add, so they are indexed for GetRow(id, tableName)
					' and duplicate checks.
					oPool.Add(DirectCast(oData, IEnumerable(Of LiteRow)))
					' Set TrackChanges to True
					'This way when the object is send via JSON for save it sends all rows
					For Each oRow As LiteRow In oPool.moRows
						'accept all changes and set to poll track changes.
						oRow.AcceptChanges()
						oRow.TrackChanges = True
					Next
				End If
			Next
			Return oPool
		End Function

		Public Overrides Function Serialize(obj As Object, serializer As JavaScriptSerializer) As IDictionary(Of String, Object)
			Dim oPool As DataPool = obj
			Dim oReturnValue As New Dictionary(Of String, Object)
			' The key is the table name plus "Table", which is the shape Deserialize expects.
			For Each grp In oPool.moRows.GroupBy(Function(r) r.TableName & "Table")
				oReturnValue.Add(grp.Key, grp.ToArray())
			Next
			Return oReturnValue
		End Function

		Public Overrides ReadOnly Property SupportedTypes As IEnumerable(Of Type)
			Get
				Return New Type() {
					GetType(DataPool)
				}
			End Get
		End Property
	End Class
End Class

''' <summary>
''' Holds a pool and names one primary row in it by ID and table name, not by reference.
''' </summary>
Public MustInherit Class EnhancedDataSet
	Private moPool As New DataPool
	Private miPrimaryRowID As Integer
	Private msPrimaryRowTableName As String

	Public ReadOnly Property Data As DataPool
		Get
			Return moPool
		End Get
	End Property

	Public Sub New()
	End Sub

	Public Sub New(oRow As LiteRow)
		Me.PrimaryRow = oRow
	End Sub

	Public Sub New(oRow As LiteRow, oPool As DataPool)
		' The given pool replaces the default one; with no row, the primary row reference stays
		' empty.
		moPool = oPool
		If oRow IsNot Nothing Then
			Me.PrimaryRow = oRow
		End If
	End Sub

	Public Sub New(sJson As String)
		' Only the pool is read here; no primary row is set.
		moPool = SerializationHelper.FromJSON(Of DataPool)(sJson)
	End Sub

	''' <summary>
	''' The pool must be assigned first so the PrimaryRow setter adds the row to this pool and not
	''' the old one.
	''' </summary>
	Public Sub Initialize(oRow As LiteRow, oData As DataPool)
		moPool = oData
		Me.PrimaryRow = oRow
	End Sub

	Public Property PrimaryRow As LiteRow
		Get
			' Resolved through the pool's index each time; it returns Nothing when no row is named
			' or when the row is not indexed in the current pool.
			Return Me.Data.GetRow(Of LiteRow)(miPrimaryRowID, msPrimaryRowTableName)
		End Get
		Set(value As LiteRow)
			If value Is Nothing Then
				miPrimaryRowID = 0
				msPrimaryRowTableName = ""
				Return
			End If
			' Add does nothing if the row is already indexed; a row with an empty table name is
			' not indexed, so the getter would return Nothing for it.
			Me.Data.Add(value)
			' CInt throws OverflowException for an ID outside the Integer range.
			miPrimaryRowID = CInt(value.IDNumber)
			msPrimaryRowTableName = value.TableName
		End Set
	End Property

	Public Class EnhancedDataSetJsonSerializer
		Inherits JavaScriptConverter

		Public Overrides Function Deserialize(dictionary As IDictionary(Of String, Object), type As Type, serializer As JavaScriptSerializer) As Object
			Dim oEDS As EnhancedDataSet = Activator.CreateInstance(type)
			' Expects the three keys that Serialize writes; a missing key throws
			' KeyNotFoundException.
			oEDS.miPrimaryRowID = CType(dictionary("PrimaryRowID"), Integer)
			oEDS.msPrimaryRowTableName = CType(dictionary("PrimaryRowTableName"), String)
			' The pool part is turned back into JSON text and parsed again as a DataPool.
			Dim sDataPoolJson As String = SerializationHelper.ToJSON(dictionary("DataPool"))
			oEDS.moPool = SerializationHelper.FromJSON(Of DataPool)(sDataPoolJson)
			Return oEDS
		End Function

		Public Overrides Function Serialize(obj As Object, serializer As JavaScriptSerializer) As IDictionary(Of String, Object)
			Dim oEDS As EnhancedDataSet = obj
			Return New Dictionary(Of String, Object) From {
				{"PrimaryRowID", oEDS.miPrimaryRowID},
				{"PrimaryRowTableName", oEDS.msPrimaryRowTableName},
				{"DataPool", oEDS.Data}
			}
		End Function

		Public Overrides ReadOnly Property SupportedTypes As IEnumerable(Of Type)
			Get
				Return New Type() {
					GetType(EnhancedDataSet)
				}
			End Get
		End Property
	End Class

End Class

Public Class LiteModelMetaData
	Public IDFieldName As String
	Public FieldNames() As String
	''' <summary>
	''' Maps a field name in this table to the name of the table that field refers to.
	''' </summary>
	Public Relations As New Dictionary(Of String, String)

	''' <summary>
	''' Returns the one field that refers to the given table, or Nothing if none does; e.g. OwnerID
	''' and EditorID both mapped to "UserAccount" make it throw, and GetRelatedFields then gives
	''' both.
	''' </summary>
	Public Function GetRelatedField(ByVal sOtherTableName As String) As String
		Dim sSC As String = Nothing
		For Each sField In Relations.Keys
			If Relations(sField) = sOtherTableName Then
				If Not Util.Empty(sSC) Then Throw New Exception("Multiple fields connect to this table")
				sSC = sField
			End If
		Next
		Return sSC
	End Function

	Public Function GetRelatedFields(ByVal sOtherTableName As String) As String()
		Return (From k In Me.Relations.Keys Where Me.Relations(k) = sOtherTableName).ToArray
	End Function

	''' <summary>
	''' Lists fields whose value in the row is negative, which is the range GetNextFreeNewRecordID
	''' gives out for rows that have not yet been saved.
	''' </summary>
	Public Function GetUnsavedTableRelations(ByVal oRow As LiteRow) As IEnumerable(Of String)
		Dim oNewRelations As New List(Of String)
		For Each kvp In Relations
			If CInt(oRow.GetFieldByName(kvp.Key)) < 0 Then
				oNewRelations.Add(kvp.Key)
			End If
		Next
		Return oNewRelations
	End Function
End Class
