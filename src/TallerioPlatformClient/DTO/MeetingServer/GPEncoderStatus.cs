namespace TallerioPlatformClient.DTO.MeetingServer
{
    /// <summary>
    /// State of the encoder that records a meeting, as the platform reports it.
    /// </summary>
    public class GPEncoderStatus
    {
        public enum EncoderState
        {
            FailedToConnect = -1,
            None = 0,
            Connected = 1,
            Recording = 2,
            Paused = 3,
            StoppedAsPaused = 4,
            Stopped = 5,
            StreamIdling = 6,
            GooglePrivacy = 7,
            ConnectedInternetFailure = 8,
            Mixed = 9,
            IsRunning = 10
        }

        public EncoderState EncoderStatus { get; set; }
    }
}
