Imports M2Common
Imports MinuteTraqMisc.FilterModel

''' <summary>
''' The encoder panel follows the data layer: changed encoders, meetings and media (frmMain joins
''' these to Main.Data's events while the panel exists) are loaded again.
''' </summary>
Partial Public Class EncoderRemoteControlHelper

    Public Sub Main_Data_RefreshMediaEncoders(ByVal Action As MTDataAction, ByVal dsReturn As DB)
        mEncoderService.GetListAsync(AddressOf OnEncoderListLoaded, AddressOf OnAsyncError)
    End Sub

    Public Sub Main_Data_RefreshMeetings(ByVal Action As MTDataAction, ByVal dsReturn As DB)
        mMeetingService.GetRecordingSummaryListAsync(New MeetingListFilter(MinuteTraqMisc.Enums.MeetingRangeType.None, 0, 500),
                                                     AddressOf OnMeetingsLoaded,
                                                     AddressOf OnAsyncError)
    End Sub

    Public Sub Main_Data_RefreshMedias(ByVal Action As MTDataAction, ByVal dsReturn As DB)
        ReloadMedia()
    End Sub
End Class
