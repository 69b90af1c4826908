Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Lists the history of an agenda, minutes or template: the History rows the server keeps of what
''' was done to it, newest first (MinuteTraqApp.OpenHistory, from the agenda's History command).
''' One window serves every record; OpenRecord shows another.
''' </summary>
Public Class frmHistory

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        InfragisticsUtil.TableToValueList(gridMain.DisplayLayout.ValueLists("UserAccount"), Main.Data.Cache.UserAccount, "UserName")
    End Sub

    ''' <summary>
    ''' Shows the history of the record. The record type names the kind of record (agenda, minutes
    ''' or template, whatever the kind of entry); other kinds show the entries of that type.
    ''' </summary>
    Public Sub OpenRecord(ByVal iRecordType As M2Common.RecordType, ByVal iRecordID As Long)
        Try
            Me.Cursor = Cursors.WaitCursor
            dsMain.History.Clear()
            Dim sType As String = If([Enum].GetName(GetType(M2Common.RecordType), iRecordType), String.Empty)
            Dim sFilter As String
            Dim ds As M2Common.DB = Nothing
            If sType.StartsWith("Agenda") Then
                ds = Main.Data.AgendaGet(iRecordID, 0, #12/29/9999#, #12/29/9999#, #12/29/9999#, #12/29/9999#)
                sFilter = "AgendaID = " & iRecordID
                lblTitle.Text = "History of the Agenda"
            ElseIf sType.StartsWith("Minutes") Then
                ds = Main.Data.MinutesGet(iRecordID, 0, #12/29/9999#, #12/29/9999#, #12/29/9999#, #12/29/9999#)
                sFilter = "MinutesID = " & iRecordID
                lblTitle.Text = "History of the Minutes"
            ElseIf sType.StartsWith("Template") Then
                ds = Main.Data.TemplateGet(CInt(iRecordID), Nothing)
                sFilter = "TemplateID = " & iRecordID
                lblTitle.Text = "History of the Template"
            Else
                sFilter = "RecordTypeID = " & CInt(iRecordType)
                lblTitle.Text = "History"
            End If
            Dim oSource As DataTable = If(ds IsNot Nothing, CType(ds.History, DataTable), Main.Data.Cache.History)
            For Each oRow As HistoryRow In oSource.Select(sFilter, "Created DESC")
                dsMain.History.ImportRow(oRow)
            Next
            dsMain.AcceptChanges()
            Me.Text = lblTitle.Text
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Loading History")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
