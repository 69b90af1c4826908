Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls

''' <summary>
''' Asks which legislative files of an agenda or minutes get formal numbers (FormalNumberingHelper,
''' Assign to All). Lists the file types the helper found with the next number of each; the
''' helper numbers each file for which ShouldNumber is True.
''' </summary>
Public Class frmNumberResolutions

    Private moHelper As FormalNumberingHelper
    Private moTypeIDs As New List(Of Integer)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Friend Sub New(ByVal Helper As FormalNumberingHelper)
        Me.New()
        moHelper = Helper
        For Each oType As LegiFileTypeRow In moHelper.LegiFileTypes
            If oType Is Nothing Then Continue For
            moTypeIDs.Add(oType.LegiFileTypeID)
            lstLegiFileTypes.Items.Add(oType.LegiFileTypeName & "  (next number " & moHelper.GetNextAvailableNumber(oType.LegiFileTypeID).ToString & ")", True)
        Next
    End Sub

    ''' <summary>
    ''' True when the file's type is checked and the file has no number yet, or renumbering is chosen.
    ''' </summary>
    Public Function ShouldNumber(ByVal Resolution As ResolutionRow) As Boolean
        If Resolution Is Nothing Then Return False
        Dim iIndex As Integer = moTypeIDs.IndexOf(Resolution.LegiFileTypeID)
        If iIndex < 0 OrElse Not lstLegiFileTypes.GetItemChecked(iIndex) Then Return False
        Return chkReplaceExisting.Checked OrElse Resolution.IsResolutionNumNull
    End Function

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If lstLegiFileTypes.CheckedItems.Count = 0 Then
            MsgBox("Check at least one file type to number.", MsgBoxStyle.Exclamation, Me.Text)
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

End Class
