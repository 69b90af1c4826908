Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls

''' <summary>
''' Asks whether and when an agenda or minutes is published to the web site, and which versions
''' (frmAgenda and frmMinutes, Publish). Opens with the record's current publish settings; OK publishes
''' them on the server (AgendaPublish, MinutesPublish), and the caller sets the same values on its record.
''' </summary>
Public Class frmPublish

    Private miType As M2Common.RecordType
    Private miID As Long

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        cboWebUploadVersions.Items.Add(CLng(WebUploadVersions.Both), "Full and Public")
        cboWebUploadVersions.Items.Add(CLng(WebUploadVersions.Full), "Full")
        cboWebUploadVersions.Items.Add(CLng(WebUploadVersions.Public), "Public")
    End Sub

    ''' <param name="Type">RecordType.Agenda or RecordType.Minutes.</param>
    ''' <param name="ID">The AgendaID or MinutesID.</param>
    Public Sub New(ByVal Type As M2Common.RecordType, ByVal ID As Long)
        Me.New()
        miType = Type
        miID = ID

        Dim oRow As DataRow = Nothing
        If Type = M2Common.RecordType.Agenda Then
            Me.Text = "Publish Agenda"
            Dim ds As M2Common.DB = Main.Data.AgendaGet(ID, 0, #12/29/9999#, #12/29/9999#, #12/29/9999#, #12/29/9999#)
            oRow = ds.Agenda.FindByAgendaID(ID)
        Else
            Me.Text = "Publish Minutes"
            Dim ds As M2Common.DB = Main.Data.MinutesGet(ID, 0, #12/29/9999#, #12/29/9999#, #12/29/9999#, #12/29/9999#)
            oRow = ds.Minutes.FindByMinutesID(ID)
        End If

        ' A record never published is offered for publishing today, in both versions.
        Dim fPublished As Boolean = oRow IsNot Nothing AndAlso Not IsDBNull(oRow("WebUpload"))
        chkPublish.Checked = True
        txtPublish.ValueDateTime = If(fPublished, CDate(oRow("WebUpload")), Today)
        If oRow IsNot Nothing AndAlso Not IsDBNull(oRow("WebUploadVersions")) AndAlso CLng(oRow("WebUploadVersions")) <> 0 Then
            cboWebUploadVersions.SelectedValue = CLng(oRow("WebUploadVersions"))
        Else
            cboWebUploadVersions.SelectedValue = CLng(WebUploadVersions.Both)
        End If
    End Sub

    Private Sub chkPublish_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPublish.CheckedChanged
        txtPublish.Enabled = chkPublish.Checked
        cboWebUploadVersions.Enabled = chkPublish.Checked
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If chkPublish.Checked AndAlso (txtPublish.ValueDateTimeNullable Is Nothing OrElse cboWebUploadVersions.SelectedValue Is Nothing) Then
            MsgBox("Enter the publish date and the versions to publish.", MsgBoxStyle.Exclamation, Me.Text)
        Else
            ' No publish date: not published. The versions go with a publish date only.
            Dim dPublish As Date = If(chkPublish.Checked, txtPublish.ValueDateTime, Nothing)
            Dim iVersions As Byte = If(chkPublish.Checked, CByte(cboWebUploadVersions.SelectedValueLong), CByte(0))
            Try
                If miType = M2Common.RecordType.Agenda Then
                    Main.Data.AgendaPublish(CInt(miID), Nothing, dPublish, iVersions, 0, 0, 0, 0, "", False)
                Else
                    Main.Data.MinutesPublish(CInt(miID), Nothing, dPublish, iVersions, 0, 0, 0, 0, "", False)
                End If
            Catch ex As Exception
                M2Common.ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, Me.Text)
                Return
            End Try
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

End Class
