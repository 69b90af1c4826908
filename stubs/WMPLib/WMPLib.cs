// Stand-in for the Windows Media Player COM library (WMPLib): the members 008 (WMPlayerLibrary) and
// 020 (frmEBVoter, frmMinutes, MediaViewer) call. There is no Windows Media Player here: a media item's attributes
// are the facts of its file (SourceURL, Title, FileSize, FileType), nothing is decoded.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;

namespace WMPLib
{
    public enum WMPPlayState
    {
        wmppsStopped = 1,
        wmppsPaused = 2,
        wmppsPlaying = 3
    }

    public interface IWMPMedia
    {
        int attributeCount { get; }
        string getAttributeName(int lIndex);
        string getItemInfo(string bstrItemName);
    }

    public interface IWMPControls
    {
        void play();
        void stop();
        void pause();
        /// <summary>Seconds from the start of the media.</summary>
        double currentPosition { get; set; }
    }

    public interface IWMPSettings
    {
        double rate { get; set; }
    }

    public class WindowsMediaPlayerClass
    {
        /// <summary>A media item for the file or URL; its attributes are read from the file system.</summary>
        public IWMPMedia add(string bstrURL)
        {
            return new Media(bstrURL);
        }
    }

    internal class Media : IWMPMedia
    {
        private readonly List<KeyValuePair<string, string>> mAttributes = new List<KeyValuePair<string, string>>();

        internal Media(string url)
        {
            Add("SourceURL", url);
            Add("Title", Path.GetFileNameWithoutExtension(url));
            if (File.Exists(url))
            {
                Add("FileSize", new FileInfo(url).Length.ToString(CultureInfo.InvariantCulture));
                Add("FileType", Path.GetExtension(url).TrimStart('.').ToLowerInvariant());
            }
        }

        private void Add(string name, string value)
        {
            mAttributes.Add(new KeyValuePair<string, string>(name, value ?? ""));
        }

        public int attributeCount { get { return mAttributes.Count; } }

        public string getAttributeName(int lIndex)
        {
            if (lIndex < 0 || lIndex >= mAttributes.Count) throw new ArgumentOutOfRangeException("lIndex");
            return mAttributes[lIndex].Key;
        }

        public string getItemInfo(string bstrItemName)
        {
            foreach (var attribute in mAttributes)
                if (string.Equals(attribute.Key, bstrItemName, StringComparison.OrdinalIgnoreCase)) return attribute.Value;
            return "";
        }
    }
}
