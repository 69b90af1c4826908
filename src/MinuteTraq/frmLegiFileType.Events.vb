' Event handlers and helpers for the legislative file type editor. The formal-number format string
' is checked against the selected reset policy so that it contains the placeholders that policy
' needs. Changing the reset policy on a saved record asks for confirmation and forces renumbering.
' Lookup values for a chosen reference number are loaded into the lookup grid, and custom
' multi-select label controls are toggled. The web portal field-security controls are labelled,
' filled and laid out. Option Compare Text makes string `=` comparisons in this file
' case-insensitive, but `String.Contains` and `Replace` calls stay case-sensitive.
Option Compare Text

Imports M2Common
Imports M2Common.Main
Imports LM.BaseDAL
Imports LMClassicServiceClient

Imports LogManager.LogEngine
Imports MinuteTraq.MTCUtil
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolTip
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports LM.Auth.Models
Imports Infragistics.Win.UltraWinTabControl

Imports M2Common.ComponentModel
Imports MinuteTraqMisc.LookupModels
Imports M2Common.Entities
Imports M2Common.Media.Interfaces
Imports ElteVia.Models
Imports ElteVia.Models.PresentationModels.CustomFieldModels

Partial Public Class frmLegiFileType
    Inherits MinuteTraq.GarnoDor.Controls.Form

    Friend WithEvents txtUserMultiSelect1Label As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents chkUserMultiSelect1Label As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUserMultiSelect1LabelRequire As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUserMultiSelect3Label As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtUserMultiSelect4Label As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents chkUserMultiSelect4Label As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtUserMultiSelect3Label As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents chkUserMultiSelect3LabelRequire As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUserMultiSelect4LabelRequire As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtUserMultiSelect2Label As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents chkUserMultiSelect2Label As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUserMultiSelect2LabelRequire As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cboResDiscussionPermissions As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents cboResCommentsPermissions As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblResDiscussionPermissions As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblResCommentsPermissions As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblResBodyPermission As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboResBodyPermissions As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblResDiscussionGlobal As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblResCommentsGlobal As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblResBodyGlobal As Infragistics.Win.Misc.UltraLabel

#Region " TYPE DESCRIPTION "

    ''' <summary>
    ''' Reference number of the lookup list currently bound to gridLegiLookup, set by GoToLookup.
    ''' </summary>
    Private miCurrentRefNum As Integer

#End Region

#Region " EVENTS "

    ''' <summary>
    ''' The error text lists the same parts that ValidateResolutionNumFormated requires for each
    ''' policy, so the two Select Case blocks must be kept in step.
    ''' </summary>
    Private Sub cboFullNumFormat_Validate(sender As System.Object, e As GarnoDor.Controls.FormValidationEventArgs) Handles cboFullNumFormat.Validate

        If Not ValidateResolutionNumFormated() Then

            Dim error_msg As String = "Formal number must contain "
            Select Case cboFormalNumResetPolicy.Value
                Case FormalNumberResetPolicy.Annually
                    error_msg &= "the year and number."
                Case FormalNumberResetPolicy.Monthly
                    error_msg &= "the month, year, and number."
                Case FormalNumberResetPolicy.Daily
                    error_msg &= "the month, day, year, and number."
                Case FormalNumberResetPolicy.Operational
                    error_msg &= "the operating year and number."
                Case Else
                    error_msg &= "the number."
            End Select
            e.SetError(error_msg)

        End If

    End Sub

    ''' <summary>
    ''' Takes the first `{...}` token and splits it at its first colon into a name and a format. A
    ''' token with no colon gets the format "yyyy", so a bare {Year} or {Date} counts as a year
    ''' only. The token is then removed and the loop repeats. For example, "{Year:yy}-{Num}" sets
    ''' hasYear from "yy" and hasNum from "Num", so it passes under Annually but fails under Monthly
    ''' because there is no "M".
    ''' </summary>
    Private Function ValidateResolutionNumFormated() As Boolean
        Dim hasYear As Boolean = False
        Dim hasMonth As Boolean = False
        Dim hasDay As Boolean = False
        Dim hasOpStart As Boolean = False
        Dim hasNum As Boolean = False
        Dim formatString As String = cboFullNumFormat.Value

        While True

            ' When no brace token is left, the match has an empty Value and the loop ends.
            Dim match As Match = Regex.Match(formatString, "\{[^\}]*\}", RegexOptions.IgnoreCase)

            If match Is Nothing OrElse Util.Empty(match.Value) Then
                Exit While
            Else

                ' The divider index is relative to the matched token. The name part "{Name" and
                ' the format part ":fmt}" are both trimmed of braces and colons.
                Dim divider As Integer = match.Value.IndexOf(":")
                Dim name, format As String

                If divider = -1 Then
                    name = match.Value.Trim("{"c, "}"c)
                    format = "yyyy"
                Else
                    name = match.Value.Substring(0, divider).Trim("{"c, "}"c, ":"c)
                    format = match.Value.Substring(divider).Trim("{"c, "}"c, ":"c)
                End If
                ' "dddd" and "ddd" are weekday-name patterns, so they are stripped and cannot
                ' satisfy the day check. For example, "{Date:dddd MMMM yyyy}" yields month and
                ' year but no day. `Contains` is ordinal, so "mm" (minutes) does not count as a
                ' month.
                format = format.Replace("dddd", "").Replace("ddd", "")
                If name.ToLower() = "year" Or name.ToLower() = "date" Then
                    If format.Contains("y") Then hasYear = True
                    If format.Contains("M") Then hasMonth = True
                    If format.Contains("d") Then hasDay = True
                End If

                ' This is a substring test, so any token name that includes "opstart" or "opend"
                ' counts.
                If name.ToLower.Contains("opstart") Or name.ToLower.Contains("opend") Then hasOpStart = True

                ' Any token whose name contains "num" satisfies the number requirement.
                If name.ToLower.Contains("num") Then hasNum = True

                ' Every copy of the matched token is removed so the next Regex.Match finds a
                ' different token. Without this, the loop would keep matching the same text.
                formatString = formatString.Replace(match.Value, "")

            End If

        End While

        ' The number placeholder is required under every policy.
        If Not hasNum Then Return False

        ' A policy not listed here needs nothing beyond the number, so it falls through to True.
        Select Case cboFormalNumResetPolicy.Value
            Case FormalNumberResetPolicy.Annually
                Return hasYear
            Case FormalNumberResetPolicy.Monthly
                Return hasMonth And hasYear
            Case FormalNumberResetPolicy.Daily
                Return hasDay And hasMonth And hasYear
            Case FormalNumberResetPolicy.Operational
                Return hasOpStart
        End Select

        Return True

    End Function

    ''' <summary>
    ''' Set True for the duration of the reset-policy handler. The Finally clears it even if the
    ''' prompt or the revert throws.
    ''' </summary>
    Dim mfSuppressRenumberCheckMessage As Boolean

    Private Sub cboFormalNumResetPolicy_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFormalNumResetPolicy.ValueChanged
        Try
            ' Only a saved record (ID > 0) whose selection differs from its stored policy gets the
            ' warning. New records, or a selection back to the stored policy, just re-enable
            ' chkRenumber.
            If Record.ID > 0 AndAlso cboFormalNumResetPolicy.SelectedValueLong <> Record.NumberFormatInfo.ResetPolicy Then
                mfSuppressRenumberCheckMessage = True
                If MsgBox("Warning!" & vbCrLf & vbCr & "Changing the reset policy will require MinuteTraq to reformat all of your officially numbered documents. This may be an irreversible operation. Are you sure you want to proceed?", MsgBoxStyle.Question Or MsgBoxStyle.Critical Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    ' Restores the stored policy. If this raises ValueChanged again, the value now
                    ' matches the record, so the nested call takes the Else branch instead of
                    ' prompting.
                    cboFormalNumResetPolicy.SelectedValue = Record.NumberFormatInfo.ResetPolicy
                Else
                    ' A confirmed change forces renumbering and locks the checkbox so it cannot be
                    ' unticked while the new policy is selected.
                    chkRenumber.Checked = True
                    chkRenumber.Enabled = False
                End If

            Else
                chkRenumber.Enabled = True
            End If
        Finally
            mfSuppressRenumberCheckMessage = False
        End Try
    End Sub

    ''' <summary>
    ''' Records which lookup is being edited, binds its values to the grid, and then switches to the
    ''' Lookup tab.
    ''' </summary>
    Private Sub GoToLookup(RefNum As Byte)

        miCurrentRefNum = RefNum

        ' The BindingList constructor wraps the given list rather than copying it, so grid edits
        ' land in the list returned by GetLookupValuesByRefNum.
        gridLegiLookup.DataSource = New BindingList(Of LookupWithInactive)(Record.CustomFields.GetLookupValuesByRefNum(RefNum))

        tabMain.SelectedTab = tabMain.Tabs("Lookup")

    End Sub
    Private Sub gridLegiLookup_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridLegiLookup.InitializeLayout
        ' Only Name and Inactive remain visible, in that order. ID is hidden explicitly as well.
        HideAllExcept(gridLegiLookup, "Name", "Inactive")

        SetUltraGridColumn(gridLegiLookup, "ID", False, "", 0, -1, 0, 0).Hidden = True
        SetUltraGridColumn(gridLegiLookup, "Name", True, "", 0, -1, 0, 0).Header.VisiblePosition = 0
        SetUltraGridColumn(gridLegiLookup, "Inactive", True, "", 0, -1, 0, 0).Header.VisiblePosition = 1

    End Sub


    ''' <summary>
    ''' Each of the four multi-select slots follows the same rule: its label text box and Require
    ''' checkbox are usable only while the slot's enable checkbox is ticked.
    ''' </summary>
    Private Sub chkUserMultiSelect1Label_CheckedChanged(sender As Object, e As EventArgs) Handles chkUserMultiSelect1Label.CheckedChanged


        txtUserMultiSelect1Label.Enabled = chkUserMultiSelect1Label.Checked
        chkUserMultiSelect1LabelRequire.Enabled = chkUserMultiSelect1Label.Checked
    End Sub

    Private Sub chkUserMultiSelect2Label_CheckedChanged(sender As Object, e As EventArgs) Handles chkUserMultiSelect2Label.CheckedChanged

        txtUserMultiSelect2Label.Enabled = chkUserMultiSelect2Label.Checked
        chkUserMultiSelect2LabelRequire.Enabled = chkUserMultiSelect2Label.Checked
    End Sub

    Private Sub chkUserMultiSelect3Label_CheckedChanged(sender As Object, e As EventArgs) Handles chkUserMultiSelect3Label.CheckedChanged

        txtUserMultiSelect3Label.Enabled = chkUserMultiSelect3Label.Checked
        chkUserMultiSelect3LabelRequire.Enabled = chkUserMultiSelect3Label.Checked
    End Sub

    Private Sub chkUserMultiSelect4Label_CheckedChanged(sender As Object, e As EventArgs) Handles chkUserMultiSelect4Label.CheckedChanged
        txtUserMultiSelect4Label.Enabled = chkUserMultiSelect4Label.Checked
        chkUserMultiSelect4LabelRequire.Enabled = chkUserMultiSelect4Label.Checked
    End Sub

#End Region

#Region " METHODS "
    ''' <summary>
    ''' Labels come from the agency terminology, and each row shows the agency-wide portal
    ''' visibility beneath it. The combos list LegiFileSecurity with Default included, and tooltips
    ''' are filled in for both labels and combos. All three label columns are then sized to the
    ''' widest measured label.
    ''' </summary>
    Private Sub SetupLegiFileFieldSecurityUI()
        lblResBodyPermission.Text = Master.Terminology.LegislativeFileBody
        lblResCommentsPermissions.Text = Master.Terminology.LegislativeFileComments
        lblResDiscussionPermissions.Text = Master.Terminology.LegislativeFileDiscussion

        lblResBodyGlobal.Text = GetGlobalResFieldDescription(Data.AgencySettings.WebportalResolutionBodyVisible)
        lblResCommentsGlobal.Text = GetGlobalResFieldDescription(Data.AgencySettings.WebPortalResolutionCommentsVisible)
        lblResDiscussionGlobal.Text = GetGlobalResFieldDescription(Data.AgencySettings.WebPortalResolutionDiscussionVisible)

        cboResBodyPermissions.FillFromEnum(Of LegiFileSecurity)(True, LegiFileSecurity.Default)
        cboResCommentsPermissions.FillFromEnum(Of LegiFileSecurity)(True, LegiFileSecurity.Default)
        cboResDiscussionPermissions.FillFromEnum(Of LegiFileSecurity)(True, LegiFileSecurity.Default)

        SetLegiFileFieldSecurityToolTip(lblResBodyPermission, Master.Terminology.LegislativeFileBody)
        SetLegiFileFieldSecurityToolTip(cboResBodyPermissions, Master.Terminology.LegislativeFileBody)
        SetLegiFileFieldSecurityToolTip(lblResCommentsPermissions, Master.Terminology.LegislativeFileComments)
        SetLegiFileFieldSecurityToolTip(cboResCommentsPermissions, Master.Terminology.LegislativeFileComments)
        SetLegiFileFieldSecurityToolTip(lblResDiscussionPermissions, Master.Terminology.LegislativeFileDiscussion)
        SetLegiFileFieldSecurityToolTip(cboResDiscussionPermissions, Master.Terminology.LegislativeFileDiscussion)

        Dim lLabels As New List(Of Single)
        lLabels.Add(MeasureText(lblResBodyPermission, "", 0).Width)
        lLabels.Add(MeasureText(lblResCommentsPermissions, "", 0).Width)
        lLabels.Add(MeasureText(lblResDiscussionPermissions, "", 0).Width)

        ' Widest label plus 8 of padding, capped at 300. For example, widths 120, 145 and 98 give
        ' 153.
        Dim liSizeNew As Single = Math.Min(300, lLabels.Max() + 8) 'inc padding
        ResizeLegiFileUI(lblResBodyPermission, cboResBodyPermissions, lblResBodyGlobal, liSizeNew)
        ResizeLegiFileUI(lblResCommentsPermissions, cboResCommentsPermissions, lblResCommentsGlobal, liSizeNew)
        ResizeLegiFileUI(lblResDiscussionPermissions, cboResDiscussionPermissions, lblResDiscussionGlobal, liSizeNew)
    End Sub

    ''' <summary>
    ''' Any visibility value not listed here yields an empty description.
    ''' </summary>
    Private Function GetGlobalResFieldDescription(setting As WebPortalVisibility) As String
        Select Case setting
            Case WebPortalVisibility.Hidden
                Return "Global setting: Hidden"
            Case WebPortalVisibility.InternalOnly
                Return "Global setting: Internal Only"
            Case WebPortalVisibility.Public
                Return "Global setting: Public"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' The label gets the new width. The dropdown starts 8 to the right of the label while its
    ''' right edge stays put, and the global label is placed directly under the dropdown at the same
    ''' left and width. For example, a label at Left 10 with width 153 ends at 163, so a dropdown
    ''' whose right edge is 400 becomes Left 171 and Width 229.
    ''' </summary>
    Public Sub ResizeLegiFileUI(label As Control, dropdown As Control, globalLabel As Control, width As Single)
        label.Width = width
        dropdown.SetBounds(label.Right + 8, dropdown.Top, dropdown.Right - (label.Right + 8), dropdown.Height)
        globalLabel.SetBounds(dropdown.Left, dropdown.Bottom, dropdown.Width, globalLabel.Height)

    End Sub

    ''' <summary>
    ''' Starts from the control's existing tooltip text and replaces the "&lt;Field&gt;" and
    ''' "&lt;Type&gt;" placeholders. "&lt;Type&gt;" is filled from Ne on the plural name with "these
    ''' documents".
    ''' </summary>
    Private Sub SetLegiFileFieldSecurityToolTip(ctl As Control, fieldType As String)
        Dim info As UltraToolTipInfo = tipMain.GetUltraToolTip(ctl)

        'Set correct text based on ctl
        Dim text As String = info.ToolTipText
        text = text.Replace("<Field>", fieldType)
        text = text.Replace("<Type>", txtPluralName.Text.Ne("these documents"))
        SetToolTip(tipMain, ctl, info.ToolTipTitle, text, ToolTipImage.Default)
    End Sub

    ''' <summary>
    ''' Builds the field-security section. It has no Handles clause, so it runs only where it is
    ''' attached as the Load handler.
    ''' </summary>
    Private Sub frmLegiFileType_Load(sender As Object, e As EventArgs)
        SetupLegiFileFieldSecurityUI()
    End Sub

#End Region

    ''' <summary>
    ''' Groups the label text box, the enable checkbox and the Require checkbox of one custom field.
    ''' Load fills them from the model: a null field clears and unticks them all. Save writes them
    ''' back: an empty label or an unticked enable box clears the label to Nothing and sets Required
    ''' to False, so Required is kept only when a label is saved.
    ''' </summary>
    Private Class CustomFieldControls
        Public Label As GarnoDor.Controls.TextBox
        Public CheckLabel As Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Public CheckRequire As Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Public Sub Load(field As MeetingDocCustomFieldEditModel)
            If field.IsNull Then
                CheckRequire.Checked = False
                Label.Text = String.Empty
                CheckLabel.Checked = False
            Else
                CheckRequire.Checked = field.Required
                Label.Text = field.Label
                CheckLabel.Checked = True
            End If
        End Sub
        Public Sub Save(field As MeetingDocCustomFieldEditModel)
            If Label.IsEmpty OrElse Not CheckLabel.Checked Then
                field.Required = False
                field.Label = Nothing
            Else
                field.Label = Label.Text
                field.Required = CheckRequire.Checked
            End If
        End Sub
    End Class

End Class
