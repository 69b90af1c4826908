Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Edits the media routing (Lists > Media Routing, Main.App.OpenMediaVaultRouting): which media
''' vault serves the viewers of each subnet, in priority order. OpenRecord loads the MediaRouting
''' rows through the data layer and Save sends the changes back with MediaRoutingUpdate.
''' </summary>
Public Class frmMediaVaultRouting

    Private mfQuietClose As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        If Not mfQuietClose Then
            ' Cancel on the save prompt, or a failed save, keeps the form open.
            e.Cancel = (SaveRecord(True) = MsgBoxResult.Cancel)
        End If
        MyBase.OnClosing(e)
    End Sub

    ''' <summary>
    ''' Loads the routing from the server; pending changes are offered for saving first.
    ''' </summary>
    Public Sub OpenRecord()
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            dsMain.MediaRouting.Clear()
            dsMain.Merge(Main.Data.MediaRoutingGet())
            dsMain.AcceptChanges()
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Loading Media Routing")
        Finally
            Me.Cursor = Cursors.Default
        End Try

        ' The vault columns show the encoders by name.
        Dim vlVaults As New Infragistics.Win.ValueList
        InfragisticsUtil.TableToValueList(vlVaults, Main.Data.Cache.MediaEncoder, "MediaEncoderName")
        gridMain.DisplayLayout.Bands(0).Columns("MediaEncoderID").ValueList = vlVaults
        Dim vlDestinations As New Infragistics.Win.ValueList
        InfragisticsUtil.TableToValueList(vlDestinations, Main.Data.Cache.MediaEncoder, "MediaEncoderName")
        gridMain.DisplayLayout.Bands(0).Columns("DestinationEncoderID").ValueList = vlDestinations

        ' Only media managers and administrators change the routing.
        Me.ReadOnly = Not M2Common.Main.Master.CurrentUserAccount.MediaManager AndAlso M2Common.Main.Master.CurrentUser.Admin = 0
        gridMain.DisplayLayout.Override.AllowUpdate = If(Me.ReadOnly, Infragistics.Win.DefaultableBoolean.False, Infragistics.Win.DefaultableBoolean.True)
        tbForm.Tools("RoutingNew").SharedProps.Enabled = Not Me.ReadOnly
        tbForm.Tools("RoutingEdit").SharedProps.Enabled = Not Me.ReadOnly
        tbForm.Tools("RoutingDelete").SharedProps.Enabled = Not Me.ReadOnly
    End Sub

    ''' <summary>
    ''' What is wrong with a route, or Nothing when it can be saved.
    ''' </summary>
    Public Shared Function CheckRoute(ByVal oRoute As MediaRoutingRow) As String
        Dim oAddress As Net.IPAddress = Nothing
        If oRoute.IsSubnetNull OrElse Not Net.IPAddress.TryParse(oRoute.Subnet, oAddress) Then Return "Each route needs a subnet address, such as 10.1.0.0."
        If oRoute.IsMaskNull OrElse Not Net.IPAddress.TryParse(oRoute.Mask, oAddress) Then Return "Each route needs a subnet mask, such as 255.255.0.0."
        If oRoute.IsMediaEncoderIDNull AndAlso oRoute.IsMediaURLNull Then Return "Each route needs its media vault or media URL."
        Return Nothing
    End Function

    ''' <summary>
    ''' Saves the changed routes. Yes when saved or unchanged, No when there is nothing to save,
    ''' Cancel when the user cancels or a route is not valid.
    ''' </summary>
    Public Function SaveRecord(ByVal Prompt As Boolean) As MsgBoxResult
        If Me.ReadOnly Then Return MsgBoxResult.No
        gridMain.UpdateData()
        If Not M2Common.Util.HasChanges(dsMain.MediaRouting) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Media Routing", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer

        For Each oRoute As MediaRoutingRow In dsMain.MediaRouting.Select(Nothing, "PrioritySort", DataViewRowState.CurrentRows)
            Dim sProblem As String = CheckRoute(oRoute)
            If sProblem IsNot Nothing Then
                MsgBox(sProblem, MsgBoxStyle.Exclamation, "Media Routing")
                Return MsgBoxResult.Cancel
            End If
        Next

        Try
            Main.Data.MediaRoutingUpdate(CType(dsMain.GetChanges, M2Common.DB))
            dsMain.MediaRouting.Clear()
            dsMain.Merge(Main.Data.Cache.MediaRouting)
            dsMain.AcceptChanges()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Media Routing")
            Return MsgBoxResult.Cancel
        End Try
    End Function

    Private Sub AddRoute()
        ' A new route comes last in priority.
        Dim oRoute As MediaRoutingRow = dsMain.MediaRouting.NewMediaRoutingRow
        oRoute.PrioritySort = CByte(Math.Min(255, dsMain.MediaRouting.Select(Nothing, Nothing, DataViewRowState.CurrentRows).Length + 1))
        oRoute.Inactive = False
        dsMain.MediaRouting.AddMediaRoutingRow(oRoute)
    End Sub

    Private Sub DeleteRoute()
        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = gridMain.ActiveRow
        If oRow Is Nothing OrElse Not oRow.IsDataRow Then Return
        CType(oRow.ListObject, DataRowView).Row.Delete()
    End Sub

    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Select Case e.Tool.Key
            Case "RoutingNew"
                AddRoute()
            Case "RoutingEdit"
                SaveRecord(False)
            Case "RoutingDelete"
                DeleteRoute()
            Case "RoutingRefresh"
                OpenRecord()
        End Select
    End Sub

End Class
