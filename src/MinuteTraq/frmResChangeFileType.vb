Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Picks the new file type and category of a legislative file (frmResolution, Change File Type).
''' The caller reads cboFileTypeID, cboCategoryID and chkSynchRouting and makes the change.
''' </summary>
Public Class frmResChangeFileType

    Private moRecord As ResolutionRow

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Sub New(ByVal Resolution As ResolutionRow)
        Me.New()
        moRecord = Resolution
        ' Active file types other than the current one.
        InfragisticsUtil.TableToValueList(cboFileTypeID, Main.Data.Cache.LegiFileType, "LegiFileTypeName", "Inactive = False AND LegiFileTypeID <> " & moRecord.LegiFileTypeID)
    End Sub

    Private Sub cboFileTypeID_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFileTypeID.ValueChanged
        ' The categories offered are those visible to the chosen file type and the record's department.
        Dim oOld As Object = cboCategoryID.SelectedValue
        cboCategoryID.Items.Clear()
        If cboFileTypeID.SelectedValue Is Nothing Then Return
        Dim iDepartmentID As Integer = If(moRecord.IsDepartmentIDNull, 0, moRecord.DepartmentID)
        Dim iCategoryID As Integer = If(moRecord.IsResolutionCategoryIDNull, 0, moRecord.ResolutionCategoryID)
        Dim sFilter As String = Main.Data.Cache.Util.SQLFilterCategory(CInt(cboFileTypeID.SelectedValue), iDepartmentID, iCategoryID)
        InfragisticsUtil.TableToValueList(cboCategoryID, Main.Data.Cache.ResolutionCategory, "ResolutionCategoryName", sFilter)
        cboCategoryID.SelectedValue = If(oOld, If(iCategoryID = 0, Nothing, CObj(iCategoryID)))
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If ValidateAll(True) Then Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
