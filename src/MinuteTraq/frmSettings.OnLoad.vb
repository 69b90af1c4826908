' Prepares the settings form on load by expanding its navigation tree, filling dropdowns from
' cached tables, adding fixed placeholder entries, building custom-field helpers for user and
' department records, and creating the integration service client. Base handling runs first and
' LoadFields is called last, after every list and helper below has been set up.
Option Explicit On
Option Strict On

Imports MinuteTraq.Licensing
Imports MinuteTraq.Win.Administration
Imports MinuteTraq.Win.DataEntry
Imports ElteVia.Model
Imports LM.Auth.Models
Imports ElteVia.RemoteClient
Imports ElteVia.Presenters
Imports ElteVia.Message
Imports ElteVia.Extensions
Imports M2Common.Model.Abstraction

Partial Public Class frmSettings
    Inherits GarnoDor.Controls.Form

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)

        treeMain.ExpandAll()
        ' Indexing Nodes(0) assumes the tree has at least one node.
        treeMain.Nodes(0).Selected = True

        Call MTCUtil.InfragisticsUtil.TableToValueList(cboDefaultAttachmentIncludeOption, Main.Data.Cache.AttachmentIncludeOption, _
                                                       "AttachmentIncludeOptionName", _
                                                       Nothing, _
                                                       "AttachmentIncludeOptionID", Nothing, False)
        Call MTCUtil.InfragisticsUtil.TableToValueList(cboDefaultAttachmentVisibility, Main.Data.Cache.AttachmentVisibility, _
                                                       "AttachmentVisibilityName", _
                                                       Nothing, _
                                                       "AttachmentVisibilityID", Nothing, False)

        'AGENDA TEMPLATES
        Call MTCUtil.InfragisticsUtil.TableToValueList(cboAgendaTemplateCallToOrder, Main.Data.Cache.Template, _
                                                       "TemplateName",
                                                       New TemplateUsage(M2Common.TemplateType.CallToOrder).GetDropdownFilter(Main.Data.Cache.Template.GetITemplates), _
                                                       Nothing, Nothing, False)

        ' These entries are inserted after the template list is filled, so they sit at indexes 0
        ' and 1 above every template; value 0 stands for no template and -1 for roll call only.
        cboAgendaTemplateCallToOrder.Items.Insert(0, 0, "<None>")
        cboAgendaTemplateCallToOrder.Items.Insert(1, -1, "<Roll Call Only>")

        'MINUTES ARCHIVE Template
        Call MTCUtil.InfragisticsUtil.TableToValueList(cboMinutesArchiveIndexTemplate, Main.Data.Cache.Template, _
                                                       "TemplateName",
                                                       New TemplateUsage(M2Common.TemplateType.MinutesArchiveIndex).GetDropdownFilter(Main.Data.Cache.Template.GetITemplates), _
                                                       Nothing, Nothing, False)

        ' Both helpers take the first row, index 0, of their cached table, so each table needs at
        ' least one row here.
        moUserAccountCustomFieldsHelper = New CustomFieldsHelper(Main.Data.Cache.UserAccount(0), Me, CustomFieldsHelper.TextFieldTypeEnum.MediumText, _
                                                                 "RefText", "", "txtUserRefText", "chkUserRefTextRequired")
        moDepartmentCustomFieldsHelper = New CustomFieldsHelper(Main.Data.Cache.Department(0), Me, CustomFieldsHelper.TextFieldTypeEnum.MediumText, _
                                                                "RefText", "", "txtDepartmentRefText", "chkDepartmentRefTextRequired")

        ' The "Inactive=0" filter leaves out inactive file types, and the column is passed here in
        ' place of the whole table.
        MTCUtil.InfragisticsUtil.TableToValueList(cboAccelaIntegrationDefaultFileType, Main.Data.Cache.LegiFileType.LegiFileTypeIDColumn, "LegiFileTypeName", "Inactive=0", Nothing, Nothing, False)
        ' Only the "(none)" entry, with value 0, is added here; no template rows are loaded into
        ' this list.
        cboAccelaIntegrationDefaultTemplate.Items.Insert(0, 0, "(none)")

        ' Passing a lambda means Connected is read each time the client calls it, not captured
        ' once at load.
        moGPIntegration = New TallerioIntegrationPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)

        ' The settings table is set up before its data is loaded into it.
        SetUpGPSettingsTable()
        LoadGPFieldData()

        Call LoadFields()
    End Sub

End Class
