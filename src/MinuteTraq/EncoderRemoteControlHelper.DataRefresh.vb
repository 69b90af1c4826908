Imports M2Common

''' <summary>
''' The encoder panel follows the data layer: changed encoders, meetings and media (frmMain joins
''' these to Main.Data's events while the panel exists) are loaded again.
''' </summary>
Partial Public Class EncoderRemoteControlHelper

    Public Sub Main_Data_RefreshMediaEncoders(ByVal Action As MTDataAction, ByVal dsReturn As DB)
        mEncoderService.GetListAsync(AddressOf OnEncoderListLoaded, AddressOf OnAsyncError)
    End Sub

    Public Sub Main_Data_RefreshMeetings(ByVal Action As MTDataAction, ByVal dsReturn As DB)
        ' The meetings are loaded as ReloadData loads them (with the rest of the panel's lists).
        ReloadData()
    End Sub

    Public Sub Main_Data_RefreshMedias(ByVal Action As MTDataAction, ByVal dsReturn As DB)
        ReloadMedia()
    End Sub
End Class
