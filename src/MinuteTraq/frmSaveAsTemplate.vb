' Turns a legislative item's ResolutionRow into a template whose file is that row written as
' DataSet XML, or edits the name, description, department and inactive flag of an existing
' template. The constructor that takes a ResolutionRow leaves moRecord empty, so SaveTemplate
' builds the file into a new row or over the original one. ShowForEdit loads moRecord first, so
' SaveTemplate only rewrites the details. OK runs validation, then SaveTemplate, and closes the
' dialog only when both succeed.
Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Saves a legislative file as an XML template (Edit > Save as Template in frmResolution), or edits
''' the name, description and department of such a template (ShowForEdit). The template's file is
''' the item's Resolution row as DataSet XML, which frmResolution's LoadTemplate reads back.
''' </summary>
Public Class frmSaveAsTemplate

    ''' <summary>
    ''' Read by SaveTemplate only while moRecord is Nothing, that is, in save-as mode.
    ''' </summary>
    Private moResolution As ResolutionRow
    ''' <summary>
    ''' Stays 0 in edit mode; used only when Replace is shown and checked.
    ''' </summary>
    Private miOriginalTemplateID As Integer
    ''' <summary>
    ''' Nothing in save-as mode until OK; being set is what tells SaveTemplate and the name check
    ''' that edit mode is active.
    ''' </summary>
    Private moRecord As TemplateRow

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Saves Resolution as a new template, or over OriginalTemplateID when the user chooses to.
    ''' </summary>
    Public Sub New(ByVal OriginalTemplateID As Long, ByVal Resolution As ResolutionRow)
        Me.New()
        moResolution = Resolution
        miOriginalTemplateID = CInt(OriginalTemplateID)
        Dim oOriginal As TemplateRow = Main.Data.Cache.Template.FindByTemplateID(miOriginalTemplateID)
        ' Option Compare Text makes the "xml" test match in any letter case.
        chkReplace.Visible = oOriginal IsNot Nothing AndAlso Not oOriginal.IsFileFormatNull AndAlso oOriginal.FileFormat = "xml"
        ' Hidden, so SaveTemplate leaves Inactive alone: False on a new row, unchanged on a
        ' replaced one.
        chkInactive.Visible = False
        LoadLists()
        If Not Resolution.IsTitleNull Then txtTemplateName.Value = Resolution.Title
    End Sub

    ''' <summary>
    ''' Edits the details of the XML template TemplateID (Main.App.OpenResolutionTemplateDetails).
    ''' </summary>
    Public Shared Function ShowForEdit(ByVal TemplateID As Long) As DialogResult
        Using frm As New frmSaveAsTemplate
            frm.chkReplace.Visible = False
            frm.LoadLists()
            ' The row comes from the data layer, not the cache, so dsMain holds the row the save
            ' will update.
            frm.dsMain.Merge(Main.Data.TemplateGet(CInt(TemplateID), Nothing))
            frm.moRecord = frm.dsMain.Template.FindByTemplateID(CInt(TemplateID))
            If frm.moRecord Is Nothing Then
                MsgBox("The template with ID " & TemplateID & " could not be found.", MsgBoxStyle.Exclamation, "Template not Found")
                ' Using still disposes the form on this early return; it is never shown.
                Return DialogResult.Cancel
            End If
            frm.Text = "Template Details"
            frm.lblTitle.Text = " Template Details"
            frm.txtTemplateName.Value = If(frm.moRecord.IsTemplateNameNull, String.Empty, frm.moRecord.TemplateName)
            frm.txtDescription.Value = If(frm.moRecord.IsDescriptionNull, String.Empty, frm.moRecord.Description)
            ' CObj gives If a common Object type, so a null department clears the selection.
            frm.cboDepartmentID.SelectedValue = If(frm.moRecord.IsDepartmentIDNull, Nothing, CObj(frm.moRecord.DepartmentID))
            frm.chkInactive.Checked = Not frm.moRecord.IsInactiveNull AndAlso frm.moRecord.Inactive
            Return frm.ShowDialog(Main.App.MainForm)
        End Using
    End Function

    Private Sub LoadLists()
        InfragisticsUtil.TableToValueList(cboDepartmentID, Main.Data.Cache.Department, "DepartmentName")
    End Sub

    Private Sub txtTemplateName_Validate(ByVal sender As Object, ByVal e As GarnoDor.Controls.FormValidationEventArgs) Handles txtTemplateName.Validate
        ' Template names are unique.
        If txtTemplateName.IsEmpty Then Return
        ' Own ID is excluded so keeping a name passes: editing template 7 or replacing original 7
        ' checks other rows than 7; a brand-new template uses 0.
        Dim iOwnID As Integer = If(moRecord IsNot Nothing, moRecord.TemplateID, If(chkReplace.Visible AndAlso chkReplace.Checked, miOriginalTemplateID, 0))
        If Main.Data.Cache.Template.Select("TemplateName = " & M2Common.Util.Quote(txtTemplateName.Text.Trim) & " AND TemplateID <> " & iOwnID).Length > 0 Then
            e.SetError("A template with this name already exists.")
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' AndAlso skips the save when any field fails; a failed save leaves DialogResult unset and
        ' the dialog open.
        If ValidateAll(True) AndAlso SaveTemplate() Then Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Function SaveTemplate() As Boolean
        Try
            If moRecord Is Nothing Then
                ' Replacing loads the original so the update overwrites it; if it is no longer
                ' found, a new row is made below.
                If chkReplace.Visible AndAlso chkReplace.Checked Then
                    dsMain.Merge(Main.Data.TemplateGet(miOriginalTemplateID, Nothing))
                    moRecord = dsMain.Template.FindByTemplateID(miOriginalTemplateID)
                End If
                If moRecord Is Nothing Then
                    moRecord = dsMain.Template.NewTemplateRow
                    moRecord.TemplateTypeID = CByte(M2Common.TemplateType.Resolution)
                    moRecord.Created = Now
                    moRecord.Inactive = False
                    dsMain.Template.AddTemplateRow(moRecord)
                End If
                ' The file is the item's row as DataSet XML, in the legislative file type of the item.
                moRecord.FileFormat = "xml"
                If Not moResolution.IsLegiFileTypeIDNull Then moRecord.LegiFileTypeID = moResolution.LegiFileTypeID
                Dim dsItem As New M2Common.DB
                ' Constraint checks are off so the lone row imports while its related tables stay
                ' empty.
                dsItem.EnforceConstraints = False
                dsItem.Resolution.ImportRow(moResolution)
                Using oStream As New IO.MemoryStream
                    ' IgnoreSchema writes the data only, without the schema.
                    dsItem.WriteXml(oStream, XmlWriteMode.IgnoreSchema)
                    moRecord.FileData = oStream.ToArray
                End Using
                ' Edit mode skips this block, so FileData and FileUpdated keep their values there.
                moRecord.FileUpdated = Now
            End If

            moRecord.TemplateName = txtTemplateName.Text.Trim
            If txtDescription.IsEmpty Then
                moRecord.SetDescriptionNull()
            Else
                moRecord.Description = txtDescription.Text.Trim
            End If
            If cboDepartmentID.SelectedValue Is Nothing Then
                moRecord.SetDepartmentIDNull()
            Else
                moRecord.DepartmentID = CInt(cboDepartmentID.SelectedValue)
            End If
            If chkInactive.Visible Then moRecord.Inactive = chkInactive.Checked
            moRecord.Updated = Now

            ' Only rows with pending changes in dsMain are sent.
            Main.Data.TemplateUpdate(CType(dsMain.GetChanges, M2Common.DB))
            Return True
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Template")
            ' False keeps the dialog open so the user can retry or cancel.
            Return False
        End Try
    End Function

End Class
