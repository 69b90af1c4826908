// Stand-in for XPBurn (XPBurnCD, RecordType): the members 020 (frmArchiveCD) calls. There is no IMAPI
// and no CD recorder here: the recorder list is empty, files can be gathered for a disc, and choosing a
// recorder or recording a disc fails with the error the form shows.
using System;
using System.Collections;
using System.Collections.Generic;

namespace XPBurn
{
    public enum RecordType
    {
        CDROM
    }

    public delegate void NotifyEstimatedTime(int nEstimatedSeconds);
    public delegate void NotifyCDProgress(int nCompletedSteps, int nTotalSteps);
    public delegate void NotifyCompletionStatus(uint status);

    /// <summary>What is known of the disc in the chosen recorder.</summary>
    public class MediaInfo
    {
        public bool isWritable { get; internal set; }
    }

    public class XPBurnCD
    {
        private readonly ArrayList mRecorderDrives = new ArrayList();
        private readonly Dictionary<string, string> mFiles = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
        private string mBurnerDrive;

        public event NotifyEstimatedTime PreparingBurn;
        public event NotifyCDProgress AddProgress;
        public event NotifyCDProgress BlockProgress;
        public event NotifyEstimatedTime ClosingDisc;
        public event NotifyCompletionStatus BurnComplete;

        /// <summary>The CD recorders of this machine: none.</summary>
        public ArrayList RecorderDrives { get { return mRecorderDrives; } }

        /// <summary>The chosen recorder; it must be one of RecorderDrives.</summary>
        public string BurnerDrive
        {
            get { return mBurnerDrive; }
            set
            {
                if (!mRecorderDrives.Contains(value)) throw new ArgumentException("There is no CD recorder " + value + " on this machine.");
                mBurnerDrive = value;
            }
        }

        public string Vendor { get { return ""; } }
        public string ProductID { get { return ""; } }
        public RecordType ActiveFormat { get; set; }
        public bool IsBurning { get { return false; } }
        public bool IsErasing { get { return false; } }
        public bool Cancel { get; set; }

        public MediaInfo MediaInfo
        {
            get
            {
                CheckRecorder();
                return new MediaInfo();
            }
        }

        /// <summary>Adds a file to the disc under its path on the disc.</summary>
        public void AddFile(string filename, string destination)
        {
            if (!System.IO.File.Exists(filename)) throw new System.IO.FileNotFoundException("The file to add was not found.", filename);
            mFiles[destination] = filename;
        }

        public void RecordDisc(bool simulate, bool ejectAfterBurn)
        {
            CheckRecorder();
        }

        /// <summary>Forgets the files added.</summary>
        public void clear()
        {
            mFiles.Clear();
        }

        public void Close()
        {
            mFiles.Clear();
            mBurnerDrive = null;
        }

        private void CheckRecorder()
        {
            if (mBurnerDrive == null) throw new InvalidOperationException("No CD recorder was found on this machine.");
        }
    }
}
