Option Compare Text

#Region "Imports"

Imports ComSolCntrls = MinuteTraq.GarnoDor.Controls

' Imports M2Common = M2Common3._5  ' (an alias that names no namespace here and clashes with the namespace of the same name)
' Imports MinuteTraqMisc = MinuteTraqMisc35  ' (an alias that names no namespace here and clashes with the namespace of the same name)
' Imports ElteVia = PresentationLayer.RemoteClients35  ' (an alias that names no namespace here and clashes with the namespace of the same name)


#End Region

Partial Public Class frmSettings
    Inherits ComSolCntrls.Form


#Region "Fields"

    Public Class LoadDPDataResult
        Public GPViews() As Tallerio.MediaManager.SDK.ViewData
        Public WebPortalHomePageViewID As Long
        Public WebPortalMeetingListViewID As Long
    End Class

#End Region 'Fields

#Region "GP"

    Private Sub SetGPSettingLocal(ByVal settingName As MinuteTraqMisc.Enums.GPSettingName, ByVal settingValue As Object)
        ' The filter uses the enum name, which holds no quote characters. Only the first matching
        ' row is used.
        Dim rows() = moGPSettingsTable.Select(msGPSettingNameCol & "='" & settingName.ToString() & "'")
        If rows Is Nothing OrElse rows.Length <= 0 Then
            Dim newRow As System.Data.DataRow = moGPSettingsTable.NewRow()
            newRow.Item(msGPSettingNameCol) = settingName.ToString()
            ' Nothing is stored as "", so it reads back the same as an empty value.
            newRow.Item(msGPSettingValueCol) = If(settingValue Is Nothing, "", settingValue.ToString())
            moGPSettingsTable.Rows.Add(newRow)
        Else
            rows(0).Item(msGPSettingValueCol) = If(settingValue Is Nothing, "", settingValue.ToString())
        End If
    End Sub

    Private Function GetGPSettingLocal(ByVal settingName As MinuteTraqMisc.Enums.GPSettingName) As String
        Dim value As String = ""
        Dim rows() = moGPSettingsTable.Select(msGPSettingNameCol & "='" & settingName.ToString() & "'")
        ' A missing row and a DBNull value both read back as "".
        If rows IsNot Nothing AndAlso rows.Length >= 1 AndAlso Not rows(0).IsNull(msGPSettingValueCol) Then
            value = rows(0).Item(msGPSettingValueCol)
        End If
        Return value
    End Function

    Private Sub SaveGPSettings()
        Dim dicChangedSettings As New Dictionary(Of MinuteTraqMisc.Enums.GPSettingName, String)
        For Each row As System.Data.DataRow In moGPSettingsTable.Rows
            If M2Common.Util.HasChanges(row, Nothing) Then
                Dim settingName = StringToGPSettingName(row.Item(msGPSettingNameCol))
                If settingName.HasValue Then
                    ' Dictionary.Add throws if two changed rows carry the same setting name.
                    dicChangedSettings.Add(settingName.Value, GetGPSettingLocal(settingName.Value))
                End If
            End If
        Next

        ' With no changed settings, the service is never called.
        If dicChangedSettings.Any() Then
            moGPIntegration.UpdateSettingsSystem(dicChangedSettings)
            ' AcceptChanges runs only after UpdateSettingsSystem returns, so if the service call
            ' throws, the rows stay changed and the next save sends them again.
            moGPSettingsTable.AcceptChanges()
        End If

    End Sub

    Private Function StringToGPSettingName(settingName As String) As MinuteTraqMisc.Enums.GPSettingName?
        StringToGPSettingName = Nothing

        For Each v As MinuteTraqMisc.Enums.GPSettingName In [Enum].GetValues(GetType(MinuteTraqMisc.Enums.GPSettingName))
            ' Option Compare Text makes this match ignore case. A name matching no enum value
            ' gives Nothing, so SaveGPSettings skips that row.
            If settingName = v.ToString() Then
                StringToGPSettingName = v
            End If
        Next
    End Function

#End Region

End Class
