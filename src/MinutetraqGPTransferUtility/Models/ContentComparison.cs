/*
 * Pairs one meeting's list entry with its sync details and a set of nullable flags, so each flag
 * can be true, false or left null.
 */
using ElteVia.Models.PresentationModels.TallerioModels;
using ElteVia.Models.PresentationModels.MeetingModels;

namespace MinutetraqGPTransferUtility.Models
{
	public class ContentComparison
	{
		public MeetingListItemModel IQMeeting { get; set; }
		public MeetingSyncReadModel IQSyncDetails { get; set; }
		public bool? MemaEventHasAgenda { get; set; }
		public bool? MemaClipHasMinutes { get; set; }
		public bool? SyncedMemaEventMissing { get; set; }
		public bool? SyncedMemaClipMissing { get; set; }
		public bool? MemaClipExistsButNotSynced { get; set; }
	}
}
