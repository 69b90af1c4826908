Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Picks the new preparer of a legislative file (frmResolution, Change Preparer). The caller reads
''' NewPreparer and OldPreparer, makes the change through the data layer, and sends the email when
''' chkSendEmail is checked.
''' </summary>
Public Class frmResChangePreparer

    Private moRecord As ResolutionRow

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Sub New(ByVal Resolution As ResolutionRow)
        Me.New()
        moRecord = Resolution
        Dim iOld As Integer = If(moRecord.IsPreparerUserIDNull, 0, moRecord.PreparerUserID)
        lblOldPreparerName.Text = Main.Data.Cache.Util.GetUserFullName(iOld, "None")
        ' Active users other than the current preparer.
        InfragisticsUtil.TableToValueList(cboNewPreparerID, Main.Data.Cache.UserAccount, "UserName", "Inactive = False AND Disabled = False AND UserID <> " & iOld)
    End Sub

    ''' <summary>
    ''' The preparer before the change (Nothing when there was none).
    ''' </summary>
    Public ReadOnly Property OldPreparer() As UserAccountRow
        Get
            If moRecord.IsPreparerUserIDNull Then Return Nothing
            Return Main.Data.Cache.UserAccount.FindByUserID(moRecord.PreparerUserID)
        End Get
    End Property

    ''' <summary>
    ''' The user picked as the new preparer.
    ''' </summary>
    Public ReadOnly Property NewPreparer() As UserAccountRow
        Get
            If cboNewPreparerID.SelectedValue Is Nothing Then Return Nothing
            Return Main.Data.Cache.UserAccount.FindByUserID(CInt(cboNewPreparerID.SelectedValue))
        End Get
    End Property

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If ValidateAll(True) AndAlso NewPreparer IsNot Nothing Then Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
