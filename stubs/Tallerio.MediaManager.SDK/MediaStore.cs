// Stand-in for the Tallerio MediaManager SDK: the data a media-manager server keeps, held in
// memory in this process, one store per server name (so every MediaManager connected to the same
// server sees the same events, clips, folders, documents and cameras).
using System;
using System.Collections.Generic;
using System.IO;

namespace Tallerio.MediaManager.SDK
{
    internal class MediaStore
    {
        private static readonly Dictionary<string, MediaStore> s_stores =
            new Dictionary<string, MediaStore>(StringComparer.OrdinalIgnoreCase);

        internal static MediaStore ForServer(string server)
        {
            lock (s_stores)
            {
                MediaStore store;
                if (!s_stores.TryGetValue(server ?? string.Empty, out store))
                {
                    store = new MediaStore();
                    s_stores.Add(server ?? string.Empty, store);
                }
                return store;
            }
        }

        private int _lastID;
        internal int NextID() { return ++_lastID; }

        internal readonly object Sync = new object();
        internal readonly List<EventData> Events = new List<EventData>();
        internal readonly List<ClipData> Clips = new List<ClipData>();
        internal readonly List<FolderData> Folders = new List<FolderData>();
        internal readonly List<CameraData> Cameras = new List<CameraData>();
        internal readonly List<ViewData> Views = new List<ViewData>();
        internal readonly List<TemplateData> Templates = new List<TemplateData>();

        internal readonly Dictionary<int, byte[]> ClipMedia = new Dictionary<int, byte[]>();
        internal readonly Dictionary<int, StoredDocument> AgendaDocuments = new Dictionary<int, StoredDocument>();
        internal readonly List<StoredMinutes> MinutesDocuments = new List<StoredMinutes>();
        internal readonly Dictionary<string, StoredMetaData> EventMetaData = new Dictionary<string, StoredMetaData>();
        internal readonly Dictionary<string, StoredMetaData> ClipMetaData = new Dictionary<string, StoredMetaData>();
        internal readonly Dictionary<string, Upload> Uploads = new Dictionary<string, Upload>();
        internal readonly List<LogRecord> Log = new List<LogRecord>();

        internal class StoredDocument
        {
            public string FileName;
            public string Description;
            public byte[] Contents;
        }

        internal class StoredMinutes
        {
            public int ClipID;
            public MinutesDocumentData Data;
            public string Description;
            public string Extension;
            public byte[] Contents;
        }

        internal class StoredMetaData
        {
            public int TallerioID;
            public int ParentID;
            public MetaDataData Node;
        }

        internal class Upload
        {
            public readonly MemoryStream Data = new MemoryStream();
            public bool Finished;
        }

        internal class LogRecord
        {
            public DateTime Time;
            public string Message;
            public string ApplicationName;
            public string ClassName;
            public int Priority;
        }
    }
}
