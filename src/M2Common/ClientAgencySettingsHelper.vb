' Reads and writes named agency settings as rows of the AgencySetting table in the cached data
' set, found by setting name; reads fall back to the caller's default and writes store the value
' as text.
Option Compare Text

Friend Class ClientAgencySettingsHelper
    Inherits AgencySettingsHelperBase

    Public Sub New(ByVal fnGetCache As Func(Of DB))
        MyBase.New(fnGetCache)
    End Sub

    Protected Overrides Function GetAgencySetting(ByVal SettingName As String, Optional ByVal DefaultValue As Object = Nothing) As Object
        If DS() Is Nothing OrElse DS.UserSetting Is Nothing Then Return DefaultValue

        Dim row As DB_1_0.AgencySettingRow = DS.AgencySetting.FindBySettingName(SettingName)
        ' A missing row and a row whose value is null both return DefaultValue, so callers cannot
        ' tell the two apart.
        If row Is Nothing OrElse row.IsSettingValueNull() Then Return DefaultValue
        Return row.SettingValue
    End Function

    Protected Overrides Sub SetAgencySetting(ByVal SettingName As String, ByVal Value As Object)
        Dim row As DB_1_0.AgencySettingRow = DS.AgencySetting.FindBySettingName(SettingName)
        ' A write happens only when the row is missing or its text differs. Under Option Compare
        ' Text, "ABC" and "abc" count as equal, so that change leaves the row untouched.
        If row Is Nothing Then
            DS.AgencySetting.AddAgencySettingRow(SettingName, CStr(Value))
        ElseIf row.IsSettingValueNull OrElse row.SettingValue <> CStr(Value) Then
            row.SettingValue = CStr(Value)
        End If

    End Sub
End Class
