Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Picks a template from the data cache. ShowSelector(Usage) lists the active templates that suit
''' a use (the fragment editor's Use Template and language-guide links); ShowSelector(TemplateType,
''' LegiFileTypeID) starts a new legislative file, choosing its type and, optionally, a template.
''' </summary>
Public Class frmTemplateSelect

    ''' <summary>
    ''' What the user chose: the template (0 for none), the legislative file type, whether all the
    ''' text is replaced, or Cancelled.
    ''' </summary>
    Public Class Result
        Public Cancelled As Boolean
        Public TemplateID As Integer
        Public LegiFileTypeID As Integer
        Public OverwriteAllText As Boolean
    End Class

    Private moUsage As M2Common.Model.Abstraction.TemplateUsage
    ' True when choosing for a new legislative file, where no template is a valid choice.
    Private mfLegislative As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub New(ByVal Usage As M2Common.Model.Abstraction.TemplateUsage, ByVal fLegislative As Boolean, ByVal LegiFileTypeID As Integer)
        Me.New()
        moUsage = Usage
        mfLegislative = fLegislative
        lblLegiFileType.Visible = fLegislative
        cboLegiFileType.Visible = fLegislative
        chkOverwriteAllText.Visible = Not fLegislative
        If fLegislative Then
            InfragisticsUtil.TableToValueList(cboLegiFileType, Main.Data.Cache.LegiFileType, "LegiFileTypeName", "Inactive = False OR Inactive IS NULL")
            If LegiFileTypeID <> 0 Then cboLegiFileType.SelectedValue = CShort(LegiFileTypeID)
        End If
        ShowTemplates()
    End Sub

    ''' <summary>
    ''' The templates that suit a use; Cancelled when the user cancels.
    ''' </summary>
    Public Shared Function ShowSelector(ByVal Usage As M2Common.Model.Abstraction.TemplateUsage) As Result
        Using frm As New frmTemplateSelect(Usage, False, 0)
            Return frm.ShowAndRead()
        End Using
    End Function

    ''' <summary>
    ''' A new legislative file's type and template (TemplateID 0 starts it blank).
    ''' </summary>
    Public Shared Function ShowSelector(ByVal TemplateType As M2Common.TemplateType, ByVal LegiFileTypeID As Integer) As Result
        Using frm As New frmTemplateSelect(New M2Common.Model.Abstraction.TemplateUsage(TemplateType), True, LegiFileTypeID)
            Return frm.ShowAndRead()
        End Using
    End Function

    Private Function ShowAndRead() As Result
        Dim oResult As New Result
        If Me.ShowDialog(Main.App.MainForm) <> System.Windows.Forms.DialogResult.OK Then
            oResult.Cancelled = True
            Return oResult
        End If
        oResult.TemplateID = SelectedID()
        If cboLegiFileType.SelectedValue IsNot Nothing Then oResult.LegiFileTypeID = CInt(cboLegiFileType.SelectedValue)
        oResult.OverwriteAllText = chkOverwriteAllText.Checked
        Return oResult
    End Function

    ''' <summary>
    ''' The active templates that match the use and, for a legislative file, its type; a new file is
    ''' offered no supplied default (a predefined template, such as the printout the generator merges),
    ''' as the editor's own template lists leave them out.
    ''' </summary>
    Private Sub ShowTemplates()
        dsMain.Template.Clear()
        Dim iLegiFileTypeID As Integer = If(cboLegiFileType.SelectedValue Is Nothing, 0, CInt(cboLegiFileType.SelectedValue))
        For Each oTemplate As TemplateRow In Main.Data.Cache.Template.Select("Inactive = False OR Inactive IS NULL", "TemplateName")
            If Not oTemplate.MatchesUsage(moUsage) Then Continue For
            If mfLegislative AndAlso Not oTemplate.IsLegiFileTypeIDNull AndAlso oTemplate.LegiFileTypeID <> iLegiFileTypeID Then Continue For
            If mfLegislative AndAlso Not oTemplate.IsPredefinedTemplateNull AndAlso oTemplate.PredefinedTemplate Then Continue For
            dsMain.Template.ImportRow(oTemplate)
        Next
        dsMain.Template.AcceptChanges()
    End Sub

    Private Function SelectedID() As Integer
        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = gridMain.ActiveRow
        If oRow Is Nothing OrElse Not oRow.IsDataRow Then Return 0
        Return CInt(M2Common.Util.Nz(oRow.Cells("TemplateID").Value, 0))
    End Function

    Private Sub cboLegiFileType_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLegiFileType.ValueChanged
        If moUsage IsNot Nothing Then ShowTemplates()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' A legislative file needs its type; any other use needs a template.
        Dim sProblem As String = Nothing
        If mfLegislative AndAlso cboLegiFileType.SelectedValue Is Nothing Then
            sProblem = "Select the type of legislative file."
        ElseIf Not mfLegislative AndAlso SelectedID() = 0 Then
            sProblem = "Select a template."
        End If
        If sProblem IsNot Nothing Then
            MsgBox(sProblem, MsgBoxStyle.Exclamation, Me.Text)
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub gridMain_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles gridMain.DoubleClickRow
        cmdOK.PerformClick()
    End Sub

End Class
