Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Edits one Template row (Template in the data cache) and its file: a generating, item or
''' language-guide template (TemplateKind), which sets the template types offered. Opened through
''' Main.App.OpenTemplate, which calls OpenRecord with the ID (0 for a new record).
''' </summary>
Public Class frmTemplate

    Private moRecord As TemplateRow
    Private mfQuietClose As Boolean
    Private meKind As M2Common.TemplateKind
    ' A file picked to replace the record's file when it is saved.
    Private msNewFilePath As String

#Region "Form Level"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        If Not mfQuietClose Then
            ' Cancel on the save prompt, or a failed save, keeps the form open.
            e.Cancel = (SaveRecord(True) = MsgBoxResult.Cancel)
        End If

        MyBase.OnClosing(e)
    End Sub

    ''' <summary>
    ''' OK and Cancel pass True so OnClosing does not prompt a second time.
    ''' </summary>
    Public Overloads Sub Close(ByVal QuietClose As Boolean)
        mfQuietClose = QuietClose
        MyBase.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If SaveRecord(False) <> MsgBoxResult.Cancel Then
            Close(True)
        Else
            ' The button sets DialogResult OK, which would end a modal form.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Close(True)
    End Sub

    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        If SaveRecord(False) = MsgBoxResult.Yes Then
            OpenRecord(0)
        End If
    End Sub

    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Select Case e.Tool.Key
            Case "FileSave"
                SaveRecord(False)
        End Select
    End Sub

    Private Sub lnkFileBrowse_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFileBrowse.LinkClicked
        ofdBrowse.Title = "Select the File"
        If ofdBrowse.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            msNewFilePath = ofdBrowse.FileName
            ShowFile()
        End If
    End Sub

    Private Sub lnkFileOpen_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFileOpen.LinkClicked
        Try
            If msNewFilePath IsNot Nothing Then
                Process.Start(msNewFilePath)
            ElseIf RecordHasFile() Then
                ' The cached copy is opened through a temporary copy named with the file's format.
                Process.Start(Main.Data.CreateTempFile(moRecord.FileFormat, Nothing, Main.Data.GetCachedTemplatePath(moRecord.TemplateID)))
            End If
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Opening File")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the file chosen for saving, or else the one the record holds.
    ''' </summary>
    Private Sub ShowFile()
        If msNewFilePath IsNot Nothing Then
            lblFileName.Text = IO.Path.GetFileName(msNewFilePath)
        ElseIf RecordHasFile() Then
            lblFileName.Text = moRecord.FileFormat.ToUpper & " file" & If(moRecord.IsFileUpdatedNull, String.Empty, ", updated " & moRecord.FileUpdated.ToString("g"))
        Else
            lblFileName.Text = "(no file)"
        End If
        lnkFileOpen.Enabled = msNewFilePath IsNot Nothing OrElse RecordHasFile()
        lnkFileBrowse.Enabled = Not Me.ReadOnly
    End Sub

    ''' <summary>
    ''' True when the record holds a file: a new row's FileFormat is only the DataSet's default ("txt").
    ''' </summary>
    Private Function RecordHasFile() As Boolean
        Return moRecord IsNot Nothing AndAlso Not moRecord.IsFileFormatNull AndAlso Not (moRecord.RowState = DataRowState.Added AndAlso moRecord.IsFileDataNull)
    End Function

#End Region

#Region "Fetch"

    ''' <summary>
    ''' Fills the drop-down lists from the data cache.
    ''' </summary>
    Private Sub LoadLists()
        ' The template types offered are those of the kind of template; a kind without its own types offers them all.
        Dim lstTypes As New List(Of String)
        For Each oType As M2Common.TemplateType In New M2Common.Model.Abstraction.TemplateUsage With {.Kind = CurrentTemplateKind}.AllowedTemplateTypes(True)
            lstTypes.Add(CInt(oType).ToString)
        Next
        If moRecord IsNot Nothing AndAlso Not moRecord.IsTemplateTypeIDNull AndAlso lstTypes.Count > 0 Then lstTypes.Add(moRecord.TemplateTypeID.ToString)
        InfragisticsUtil.TableToValueList(cboTemplateTypeID, Main.Data.Cache.TemplateType, "TemplateTypeName", If(lstTypes.Count = 0, Nothing, "TemplateTypeID IN (" & String.Join(",", lstTypes) & ")"))
        InfragisticsUtil.TableToValueList(cboLegiFileTypeID, Main.Data.Cache.LegiFileType, "LegiFileTypeName")
        InfragisticsUtil.TableToValueList(cboDepartmentID, Main.Data.Cache.Department, "DepartmentName")
    End Sub

    Private Sub LoadFields()
        LoadLists()

        txtTemplateName.Value = If(moRecord.IsTemplateNameNull, String.Empty, moRecord.TemplateName)
        cboTemplateTypeID.SelectedValue = If(moRecord.IsTemplateTypeIDNull, Nothing, CObj(moRecord.TemplateTypeID))
        cboLegiFileTypeID.SelectedValue = If(moRecord.IsLegiFileTypeIDNull, Nothing, CObj(moRecord.LegiFileTypeID))
        cboDepartmentID.SelectedValue = If(moRecord.IsDepartmentIDNull, Nothing, CObj(moRecord.DepartmentID))
        txtDescription.Value = If(moRecord.IsDescriptionNull, String.Empty, moRecord.Description)
        chkInactive.Checked = Not moRecord.IsInactiveNull AndAlso moRecord.Inactive

        ' Only clerks or managers may edit, and predefined templates stay as they are.
        Me.ReadOnly = (Not M2Common.Main.Master.CurrentUser.Clerk AndAlso Not M2Common.Main.Master.CurrentUser.Manager) OrElse _
            (Not moRecord.IsPredefinedTemplateNull AndAlso moRecord.PredefinedTemplate)
        ShowFile()

        ' Save && New is offered only while a new record is being entered.
        cmdNext.Visible = moRecord.RowState = DataRowState.Added
        cmdOK.Enabled = CanSave
        cmdNext.Enabled = CanSave
        tbForm.Tools("FileSave").SharedProps.Enabled = CanSave

        ' Clearing AcceptButton stops Enter from triggering OK when saving is not allowed.
        Me.AcceptButton = If(Me.ReadOnly, Nothing, cmdOK)
        lblReadOnly.Visible = Me.ReadOnly
    End Sub

    Public Sub OpenRecord(ByVal TemplateID As Integer)
        ' Pending changes on the current record are offered for saving first; Cancel keeps it.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return

        dsMain.Template.Clear()
        ' An ID of 0 means a new record.
        If TemplateID <> 0 Then
            dsMain.Merge(Main.Data.TemplateGet(TemplateID, Nothing))
            moRecord = dsMain.Template.FindByTemplateID(TemplateID)
            If moRecord Is Nothing Then
                MsgBox("The Template with ID " & TemplateID & " could not be found." & vbNewLine & _
                    "It is possible that the Template was deleted.", MsgBoxStyle.Exclamation, "Template not Found")
                Close(True)
                Return
            End If
        Else
            moRecord = dsMain.Template.NewTemplateRow
            moRecord.Created = Now
            dsMain.Template.AddTemplateRow(moRecord)
        End If
        msNewFilePath = Nothing

        LoadFields()
    End Sub

#End Region

#Region "Validation"

    Private Sub txtTemplateName_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtTemplateName.Validate
        If moRecord Is Nothing OrElse txtTemplateName.IsEmpty Then Return
        ' Names are unique among the Template rows.
        Dim sFilter As String = "TemplateName = " & M2Common.Util.Quote(txtTemplateName.Text.Trim) & " AND TemplateID <> " & moRecord.TemplateID
        If Main.Data.Cache.Template.Select(sFilter).Length > 0 Then
            e.SetError("A Template with this name already exists.")
        ElseIf Not RecordHasFile() AndAlso msNewFilePath Is Nothing AndAlso e.Stage = FormValidationStage.FormValidating Then
            ' A template is its file, so a new template needs one.
            e.SetError("Attach the template's file.")
        End If
    End Sub

#End Region

#Region "Save"

    ''' <summary>
    ''' Saves the record through the data layer, which updates the data cache and tells the lists.
    ''' Yes when saved or unchanged, No when there is nothing to save, Cancel when the user
    ''' cancels or the record is not valid.
    ''' </summary>
    Public Function SaveRecord(ByVal Prompt As Boolean) As MsgBoxResult
        If moRecord Is Nothing OrElse Me.ReadOnly Then Return MsgBoxResult.No
        ' A new record left blank is not offered for saving when the form closes.
        If Prompt AndAlso moRecord.RowState = DataRowState.Added AndAlso txtTemplateName.IsEmpty Then Return MsgBoxResult.No

        ' The edits are copied into the row before the change check, because HasChanges looks at
        ' the row, not the controls.
        If txtTemplateName.IsEmpty Then
            moRecord.SetTemplateNameNull()
        Else
            moRecord.TemplateName = txtTemplateName.Text.Trim
        End If
        If cboTemplateTypeID.SelectedValue Is Nothing Then
            moRecord.SetTemplateTypeIDNull()
        Else
            moRecord.TemplateTypeID = cboTemplateTypeID.SelectedValue
        End If
        If cboLegiFileTypeID.SelectedValue Is Nothing Then
            moRecord.SetLegiFileTypeIDNull()
        Else
            moRecord.LegiFileTypeID = cboLegiFileTypeID.SelectedValue
        End If
        If cboDepartmentID.SelectedValue Is Nothing Then
            moRecord.SetDepartmentIDNull()
        Else
            moRecord.DepartmentID = cboDepartmentID.SelectedValue
        End If
        If txtDescription.IsEmpty Then
            moRecord.SetDescriptionNull()
        Else
            moRecord.Description = txtDescription.Text.Trim
        End If
        moRecord.Inactive = chkInactive.Checked
        moRecord.Updated = Now
        If msNewFilePath IsNot Nothing Then
            moRecord.FileData = M2Common.Util.ReadBinaryFile(msNewFilePath)
            moRecord.FileFormat = M2Common.Util.GetFileFormat(msNewFilePath)
            moRecord.FileUpdated = Now
        End If

        If Not M2Common.Util.HasChanges(dsMain.Template) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Template Record", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        If Not ValidateAll(True) Then Return MsgBoxResult.Cancel

        Try
            Dim dsResult As M2Common.DB = Main.Data.TemplateUpdate(CType(dsMain.GetChanges, M2Common.DB))
            dsMain.Template.Clear()
            dsMain.Merge(dsResult)

            ' Clear discards the old row, so moRecord is pointed at the saved row.
            moRecord = dsMain.Template(0)
            dsMain.AcceptChanges()
            msNewFilePath = Nothing

            LoadFields()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes

        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Template")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

    ''' <summary>
    ''' A template window for one kind of template; all callers pass allowLegacyTemplates False.
    ''' </summary>
    Public Sub New(ByVal Kind As M2Common.TemplateKind, ByVal allowLegacyTemplates As Boolean)
        Me.New()
        meKind = Kind
    End Sub

    ''' <summary>
    ''' The kind of template the window edits; Main.App.OpenTemplate sets it when it reuses the window.
    ''' </summary>
    Public Property CurrentTemplateKind() As M2Common.TemplateKind
        Get
            Return meKind
        End Get
        Set(ByVal value As M2Common.TemplateKind)
            meKind = value
        End Set
    End Property

End Class
