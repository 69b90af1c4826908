Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Saves an agenda's or minutes' outline as the default outline (MeetingType.DefaultOutline) of
''' the meeting types the user checks, starting with the meeting's own type. The outline is the
''' DataSet the Agenda Wizard or Minutes Maker hands in (the record and its items), kept as XML.
''' </summary>
Public Class frmSaveDefaultOutline

    ''' <summary>
    ''' A meeting type in the list, shown by name.
    ''' </summary>
    Private Class MeetingTypeItem
        Public ReadOnly MeetingTypeID As Integer
        Public ReadOnly Name As String
        Public Sub New(ByVal ID As Integer, ByVal Name As String)
            Me.MeetingTypeID = ID
            Me.Name = Name
        End Sub
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    Private mdsOutline As M2Common.DB

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Shows the meeting types, with MeetingTypeID checked, and saves the outline on Save.
    ''' </summary>
    Public Function ShowForm(ByVal dsOutline As M2Common.DB, ByVal MeetingTypeID As Integer) As DialogResult
        mdsOutline = dsOutline
        lstMeetingTypes.Items.Clear()
        For Each oType As MeetingTypeRow In Main.Data.Cache.MeetingType.Select("Inactive = False OR Inactive IS NULL OR MeetingTypeID = " & MeetingTypeID, "MeetingTypeName")
            Dim iIndex As Integer = lstMeetingTypes.Items.Add(New MeetingTypeItem(oType.MeetingTypeID, If(oType.IsMeetingTypeNameNull, CStr(oType.MeetingTypeID), oType.MeetingTypeName)))
            If oType.MeetingTypeID = MeetingTypeID Then lstMeetingTypes.SetItemChecked(iIndex, True)
        Next
        Return Me.ShowDialog(Main.App.MainForm)
    End Function

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If lstMeetingTypes.CheckedItems.Count = 0 Then
            MsgBox("Check the meeting types that get this outline.", MsgBoxStyle.Exclamation, Me.Text)
            Return
        End If

        Try
            Dim abOutline() As Byte
            Using oStream As New IO.MemoryStream
                mdsOutline.WriteXml(oStream, XmlWriteMode.IgnoreSchema)
                abOutline = oStream.ToArray
            End Using

            Dim dsTypes As New M2Common.DB
            Dim lstNames As New List(Of String)
            For Each oItem As MeetingTypeItem In lstMeetingTypes.CheckedItems
                M2Common.Util.MergeRow(dsTypes, Main.Data.Cache.MeetingType.FindByMeetingTypeID(oItem.MeetingTypeID))
                dsTypes.MeetingType.FindByMeetingTypeID(oItem.MeetingTypeID).DefaultOutline = abOutline
                lstNames.Add(oItem.Name)
            Next
            Main.Data.MeetingTypeUpdate(dsTypes)
            MsgBox("The default outline has been saved for: " & String.Join(", ", lstNames) & ".", MsgBoxStyle.Information, "Default Outline Saved")
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Default Outline")
        End Try
    End Sub

End Class
