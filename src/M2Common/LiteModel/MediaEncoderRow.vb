' Holds one encoder record: names, network addresses and URLs, status and remote-command values
' with their update times, device defaults, role flags and audio settings. Every field has an
' _Original twin. Each property setter writes the current field, and also the twin while
' TrackChanges is off, so such values start out unchanged. HasChangesEX reports any pair that
' differs, and AcceptChanges copies every current value into its twin. A new field therefore needs
' a twin, a line in each of those two members and the same setter pattern. Text comparisons here
' ignore case because of Option Compare Text.
Option Compare Text

Namespace LiteModel


	<Serializable()>
	Public Class MediaEncoderRow
		Inherits LiteRow

		Public Overrides Sub SetNewID(ByVal oPool As DataPool)
			' The pool's result is stored through an Int16 property, so it must fit between -32768
			' and 32767. Assigning through the property also means a tracked row shows as changed
			' after it is renumbered.
			Me.MediaEncoderID = oPool.GetNextFreeNewRecordID(Of MediaEncoderRow)()
		End Sub

		Public Overrides ReadOnly Property IDNumber As Int64
			Get
				' The Int16 ID widens to Int64 without loss, e.g. 12 stays 12.
				Return Me.mMediaEncoderID
			End Get
		End Property

		Public Overrides ReadOnly Property IDString As String
			Get
				' Relies on implicit conversion of the Int16 to its decimal text, so ID 12 yields
				' "12".
				Return Me.mMediaEncoderID
			End Get
		End Property

		''' <summary>
		''' Each value below is paired with an _Original copy holding the last accepted value; the
		''' two differ only while a tracked edit is pending.
		''' </summary>
		Private mMediaEncoderID As Int16
		Private mMediaEncoderID_Original As Int16
		Private mMediaEncoderName As String
		Private mMediaEncoderName_Original As String
		Private mNetworkName As String
		Private mNetworkName_Original As String
		''' <summary>
		''' Nullable fields keep Nothing apart from zero, so a port of 0 and no port are different
		''' values.
		''' </summary>
		Private mBroadcastPort As Integer?
		Private mBroadcastPort_Original As Integer?
		Private mBroadcastURL As String
		Private mBroadcastURL_Original As String
		Private mDirectURL As String
		Private mDirectURL_Original As String
		Private mStatus As Integer
		Private mStatus_Original As Integer
		Private mStatusUpdated As Date
		Private mStatusUpdated_Original As Date
		Private mRemoteCommand As String
		Private mRemoteCommand_Original As String
		Private mRemoteCommandUpdated As Date
		Private mRemoteCommandUpdated_Original As Date
		Private mVersion As String
		Private mVersion_Original As String
		Private mSupportAlert As Integer?
		Private mSupportAlert_Original As Integer?
		Private mMediaEncoderPresetID As Integer?
		Private mMediaEncoderPresetID_Original As Integer?
		Private mDefaultVideoDevice As String
		Private mDefaultVideoDevice_Original As String
		Private mDefaultAudioDevice As String
		Private mDefaultAudioDevice_Original As String
		Private mLocalURI As String
		Private mLocalURI_Original As String
		Private mPublicIP As String
		Private mPublicIP_Original As String
		Private mServiceUserID As Integer?
		Private mServiceUserID_Original As Integer?
		''' <summary>
		''' These Boolean flags cannot be Nothing, so they compare with &lt;&gt; directly, and a new
		''' row starts both copies at False.
		''' </summary>
		Private mLiveStream As Boolean
		Private mLiveStream_Original As Boolean
		Private mAutoPublish As Boolean
		Private mAutoPublish_Original As Boolean
		Private mIsEncoder As Boolean
		Private mIsEncoder_Original As Boolean
		Private mIsReplicator As Boolean
		Private mIsReplicator_Original As Boolean
		Private mIsVault As Boolean
		Private mIsVault_Original As Boolean
		Private mInactive As Boolean
		Private mInactive_Original As Boolean
		Private mAudioLevelling As Boolean
		Private mAudioLevelling_Original As Boolean
		Private mAudioGain As Decimal
		Private mAudioGain_Original As Decimal


		''' <summary>
		''' Returns True at the first field whose current value differs from its accepted copy; the
		''' order of the tests only decides how early it stops, not the result.
		''' </summary>
		Protected Overrides ReadOnly Property HasChangesEX As Boolean
			Get
				If (Me.mMediaEncoderID <> Me.mMediaEncoderID_Original) Then Return True
				' String tests use text comparison, so "Encoder" and "ENCODER" count as equal. VB
				' also treats Nothing and an empty string as equal, so a change from Nothing to ""
				' is not reported.
				If (Me.mMediaEncoderName <> Me.mMediaEncoderName_Original) Then Return True
				If (Me.mNetworkName <> Me.mNetworkName_Original) Then Return True
				' A change between Nothing and a value is caught by the HasValue test, e.g.
				' Nothing to 8080 returns True. The numbers are compared only when both have
				' values, so 8080 to 8080 and Nothing to Nothing both fall through.
				If (Me.mBroadcastPort.HasValue <> Me.mBroadcastPort_Original.HasValue) OrElse ((Me.mBroadcastPort.HasValue And Me.mBroadcastPort_Original.HasValue) AndAlso (Me.mBroadcastPort <> Me.mBroadcastPort_Original)) Then Return True
				If (Me.mBroadcastURL <> Me.mBroadcastURL_Original) Then Return True
				If (Me.mDirectURL <> Me.mDirectURL_Original) Then Return True
				If (Me.mStatus <> Me.mStatus_Original) Then Return True
				' Dates compare by their full value, so any difference in the time part, even
				' under a second, counts as a change.
				If (Me.mStatusUpdated <> Me.mStatusUpdated_Original) Then Return True
				If (Me.mRemoteCommand <> Me.mRemoteCommand_Original) Then Return True
				If (Me.mRemoteCommandUpdated <> Me.mRemoteCommandUpdated_Original) Then Return True
				If (Me.mVersion <> Me.mVersion_Original) Then Return True
				' Same nullable pattern as BroadcastPort, which every Integer? field in this row
				' uses.
				If (Me.mSupportAlert.HasValue <> Me.mSupportAlert_Original.HasValue) OrElse ((Me.mSupportAlert.HasValue And Me.mSupportAlert_Original.HasValue) AndAlso (Me.mSupportAlert <> Me.mSupportAlert_Original)) Then Return True
				If (Me.mMediaEncoderPresetID.HasValue <> Me.mMediaEncoderPresetID_Original.HasValue) OrElse ((Me.mMediaEncoderPresetID.HasValue And Me.mMediaEncoderPresetID_Original.HasValue) AndAlso (Me.mMediaEncoderPresetID <> Me.mMediaEncoderPresetID_Original)) Then Return True
				If (Me.mDefaultVideoDevice <> Me.mDefaultVideoDevice_Original) Then Return True
				If (Me.mDefaultAudioDevice <> Me.mDefaultAudioDevice_Original) Then Return True
				If (Me.mLocalURI <> Me.mLocalURI_Original) Then Return True
				If (Me.mPublicIP <> Me.mPublicIP_Original) Then Return True
				If (Me.mServiceUserID.HasValue <> Me.mServiceUserID_Original.HasValue) OrElse ((Me.mServiceUserID.HasValue And Me.mServiceUserID_Original.HasValue) AndAlso (Me.mServiceUserID <> Me.mServiceUserID_Original)) Then Return True
				If (Me.mLiveStream <> Me.mLiveStream_Original) Then Return True
				If (Me.mAutoPublish <> Me.mAutoPublish_Original) Then Return True
				If (Me.mIsEncoder <> Me.mIsEncoder_Original) Then Return True
				If (Me.mIsReplicator <> Me.mIsReplicator_Original) Then Return True
				If (Me.mIsVault <> Me.mIsVault_Original) Then Return True
				If (Me.mInactive <> Me.mInactive_Original) Then Return True
				If (Me.mAudioLevelling <> Me.mAudioLevelling_Original) Then Return True
				' Decimal comparison is by numeric value, so changing the gain from 1.0 to 1.00 is
				' not a change even though the scale differs.
				If (Me.mAudioGain <> Me.mAudioGain_Original) Then Return True
				Return False
			End Get
		End Property

		Public Overrides Sub AcceptChanges()
			' Every field tested in HasChangesEX is copied here, so afterwards it returns False
			' until a setter changes a value while TrackChanges is on.
			Me.mMediaEncoderID_Original = Me.mMediaEncoderID
			Me.mMediaEncoderName_Original = Me.mMediaEncoderName
			Me.mNetworkName_Original = Me.mNetworkName
			Me.mBroadcastPort_Original = Me.mBroadcastPort
			Me.mBroadcastURL_Original = Me.mBroadcastURL
			Me.mDirectURL_Original = Me.mDirectURL
			Me.mStatus_Original = Me.mStatus
			Me.mStatusUpdated_Original = Me.mStatusUpdated
			Me.mRemoteCommand_Original = Me.mRemoteCommand
			Me.mRemoteCommandUpdated_Original = Me.mRemoteCommandUpdated
			Me.mVersion_Original = Me.mVersion
			Me.mSupportAlert_Original = Me.mSupportAlert
			Me.mMediaEncoderPresetID_Original = Me.mMediaEncoderPresetID
			Me.mDefaultVideoDevice_Original = Me.mDefaultVideoDevice
			Me.mDefaultAudioDevice_Original = Me.mDefaultAudioDevice
			Me.mLocalURI_Original = Me.mLocalURI
			Me.mPublicIP_Original = Me.mPublicIP
			Me.mServiceUserID_Original = Me.mServiceUserID
			Me.mLiveStream_Original = Me.mLiveStream
			Me.mAutoPublish_Original = Me.mAutoPublish
			Me.mIsEncoder_Original = Me.mIsEncoder
			Me.mIsReplicator_Original = Me.mIsReplicator
			Me.mIsVault_Original = Me.mIsVault
			Me.mInactive_Original = Me.mInactive
			Me.mAudioLevelling_Original = Me.mAudioLevelling
			Me.mAudioGain_Original = Me.mAudioGain
		End Sub

		Public Property MediaEncoderID As Int16
			Get
				Return Me.mMediaEncoderID
			End Get
			Set
				Me.mMediaEncoderID = Value
				' With TrackChanges off, the original follows the new value and the row stays
				' unchanged. With it on, only the current field moves, and HasChangesEX will see
				' the difference.
				If Not Me.TrackChanges Then Me.mMediaEncoderID_Original = Value
			End Set
		End Property

		Public Property MediaEncoderName As String
			Get
				Return Me.mMediaEncoderName
			End Get
			Set
				Me.mMediaEncoderName = Value
				If Not Me.TrackChanges Then Me.mMediaEncoderName_Original = Value
			End Set
		End Property

		Public Property NetworkName As String
			Get
				Return Me.mNetworkName
			End Get
			Set
				Me.mNetworkName = Value
				If Not Me.TrackChanges Then Me.mNetworkName_Original = Value
			End Set
		End Property

		''' <summary>
		''' Assigning Nothing clears the port, and HasChangesEX treats a switch between Nothing and
		''' a number as a change.
		''' </summary>
		Public Property BroadcastPort As Integer?
			Get
				Return Me.mBroadcastPort
			End Get
			Set
				Me.mBroadcastPort = Value
				If Not Me.TrackChanges Then Me.mBroadcastPort_Original = Value
			End Set
		End Property

		Public Property BroadcastURL As String
			Get
				Return Me.mBroadcastURL
			End Get
			Set
				Me.mBroadcastURL = Value
				If Not Me.TrackChanges Then Me.mBroadcastURL_Original = Value
			End Set
		End Property

		Public Property DirectURL As String
			Get
				Return Me.mDirectURL
			End Get
			Set
				Me.mDirectURL = Value
				If Not Me.TrackChanges Then Me.mDirectURL_Original = Value
			End Set
		End Property

		Public Property Status As Integer
			Get
				Return Me.mStatus
			End Get
			Set
				Me.mStatus = Value
				If Not Me.TrackChanges Then Me.mStatus_Original = Value
			End Set
		End Property

		''' <summary>
		''' Date is not nullable, so an unset time is the default Date value rather than Nothing.
		''' </summary>
		Public Property StatusUpdated As Date
			Get
				Return Me.mStatusUpdated
			End Get
			Set
				Me.mStatusUpdated = Value
				If Not Me.TrackChanges Then Me.mStatusUpdated_Original = Value
			End Set
		End Property

		Public Property RemoteCommand As String
			Get
				Return Me.mRemoteCommand
			End Get
			Set
				Me.mRemoteCommand = Value
				If Not Me.TrackChanges Then Me.mRemoteCommand_Original = Value
			End Set
		End Property

		''' <summary>
		''' RemoteCommandUpdated is set independently of RemoteCommand; changing one leaves the
		''' other's value and accepted copy alone.
		''' </summary>
		Public Property RemoteCommandUpdated As Date
			Get
				Return Me.mRemoteCommandUpdated
			End Get
			Set
				Me.mRemoteCommandUpdated = Value
				If Not Me.TrackChanges Then Me.mRemoteCommandUpdated_Original = Value
			End Set
		End Property

		Public Property Version As String
			Get
				Return Me.mVersion
			End Get
			Set
				Me.mVersion = Value
				If Not Me.TrackChanges Then Me.mVersion_Original = Value
			End Set
		End Property

		Public Property SupportAlert As Integer?
			Get
				Return Me.mSupportAlert
			End Get
			Set
				Me.mSupportAlert = Value
				If Not Me.TrackChanges Then Me.mSupportAlert_Original = Value
			End Set
		End Property

		''' <summary>
		''' Nullable, so an encoder can hold no preset ID; HasChangesEX tells Nothing and a number
		''' apart.
		''' </summary>
		Public Property MediaEncoderPresetID As Integer?
			Get
				Return Me.mMediaEncoderPresetID
			End Get
			Set
				Me.mMediaEncoderPresetID = Value
				If Not Me.TrackChanges Then Me.mMediaEncoderPresetID_Original = Value
			End Set
		End Property

		Public Property DefaultVideoDevice As String
			Get
				Return Me.mDefaultVideoDevice
			End Get
			Set
				Me.mDefaultVideoDevice = Value
				If Not Me.TrackChanges Then Me.mDefaultVideoDevice_Original = Value
			End Set
		End Property

		Public Property DefaultAudioDevice As String
			Get
				Return Me.mDefaultAudioDevice
			End Get
			Set
				Me.mDefaultAudioDevice = Value
				If Not Me.TrackChanges Then Me.mDefaultAudioDevice_Original = Value
			End Set
		End Property

		Public Property LocalURI As String
			Get
				Return Me.mLocalURI
			End Get
			Set
				Me.mLocalURI = Value
				If Not Me.TrackChanges Then Me.mLocalURI_Original = Value
			End Set
		End Property

		''' <summary>
		''' Kept as plain text with no format check.
		''' </summary>
		Public Property PublicIP As String
			Get
				Return Me.mPublicIP
			End Get
			Set
				Me.mPublicIP = Value
				If Not Me.TrackChanges Then Me.mPublicIP_Original = Value
			End Set
		End Property

		Public Property ServiceUserID As Integer?
			Get
				Return Me.mServiceUserID
			End Get
			Set
				Me.mServiceUserID = Value
				If Not Me.TrackChanges Then Me.mServiceUserID_Original = Value
			End Set
		End Property

		Public Property LiveStream As Boolean
			Get
				Return Me.mLiveStream
			End Get
			Set
				Me.mLiveStream = Value
				If Not Me.TrackChanges Then Me.mLiveStream_Original = Value
			End Set
		End Property

		Public Property AutoPublish As Boolean
			Get
				Return Me.mAutoPublish
			End Get
			Set
				Me.mAutoPublish = Value
				If Not Me.TrackChanges Then Me.mAutoPublish_Original = Value
			End Set
		End Property

		Public Property IsEncoder As Boolean
			Get
				Return Me.mIsEncoder
			End Get
			Set
				Me.mIsEncoder = Value
				If Not Me.TrackChanges Then Me.mIsEncoder_Original = Value
			End Set
		End Property

		Public Property IsReplicator As Boolean
			Get
				Return Me.mIsReplicator
			End Get
			Set
				Me.mIsReplicator = Value
				If Not Me.TrackChanges Then Me.mIsReplicator_Original = Value
			End Set
		End Property

		Public Property IsVault As Boolean
			Get
				Return Me.mIsVault
			End Get
			Set
				Me.mIsVault = Value
				If Not Me.TrackChanges Then Me.mIsVault_Original = Value
			End Set
		End Property

		''' <summary>
		''' An ordinary tracked flag; nothing in this class filters or hides the row when it is
		''' True.
		''' </summary>
		Public Property Inactive As Boolean
			Get
				Return Me.mInactive
			End Get
			Set
				Me.mInactive = Value
				If Not Me.TrackChanges Then Me.mInactive_Original = Value
			End Set
		End Property

		''' <summary>
		''' Exposes mAudioLevelling under a different name; the lines for it in HasChangesEX and
		''' AcceptChanges use the field name.
		''' </summary>
		Public Property NormalizeAudio As Boolean
			Get
				Return Me.mAudioLevelling
			End Get
			Set
				Me.mAudioLevelling = Value
				If Not Me.TrackChanges Then Me.mAudioLevelling_Original = Value
			End Set
		End Property

		''' <summary>
		''' Backed by mAudioGain; no range is enforced, so any Decimal is stored as given.
		''' </summary>
		Public Property AudioGainLevel As Decimal
			Get
				Return Me.mAudioGain
			End Get
			Set
				Me.mAudioGain = Value
				If Not Me.TrackChanges Then Me.mAudioGain_Original = Value
			End Set
		End Property


	End Class

End Namespace
