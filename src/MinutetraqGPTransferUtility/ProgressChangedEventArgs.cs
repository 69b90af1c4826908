/*
 * Event data carrying a progress message and an optional, nullable percentage.
 */
using System;

namespace MinutetraqGPTransferUtility
{
	public class ProgressChangedEventArgs : EventArgs
	{
		public string Message { get; set; }
		public int? ProgressPercentage { get; set; }
	}
}
