// Stand-in for the Tallerio MediaManager SDK: the data a media-manager server keeps, held in
// memory in this process, one store per server name (so every MediaManager connected to the same
// server sees the same events, clips, folders, documents and cameras). With TALLERIO_PLATFORM_DATA
// naming a folder, a server's store is also kept there ({server}.json: read when this process first
// connects to that server, written after each change), so it lasts from one program's run to the next.
using System;
using System.Collections.Generic;
using System.IO;
using Newtonsoft.Json;

namespace Tallerio.MediaManager.SDK
{
    [JsonObject(MemberSerialization.Fields)]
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
                    string folder = Environment.GetEnvironmentVariable("TALLERIO_PLATFORM_DATA");
                    string path = string.IsNullOrEmpty(folder) ? null : Path.Combine(folder, Uri.EscapeDataString(server ?? "") + ".json");
                    store = new MediaStore();
                    if (path != null && File.Exists(path)) JsonConvert.PopulateObject(File.ReadAllText(path), store);
                    store._path = path;
                    s_stores.Add(server ?? string.Empty, store);
                }
                return store;
            }
        }

        /// <summary>Keeps the store in its file, if it has one (called with Sync held, after a change).</summary>
        internal void Save()
        {
            if (_path == null) return;
            Directory.CreateDirectory(Path.GetDirectoryName(_path));
            File.WriteAllText(_path, JsonConvert.SerializeObject(this));
        }

        [JsonIgnore] private string _path;
        private int _lastID;
        internal int NextID() { return ++_lastID; }

        [JsonIgnore] internal readonly object Sync = new object();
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
        [JsonIgnore] internal readonly Dictionary<string, Upload> Uploads = new Dictionary<string, Upload>();
        internal readonly List<LogRecord> Log = new List<LogRecord>();
        /// <summary>The encoder's recording of each event (by UID) and what was posted to the clips (PlatformApi).</summary>
        internal readonly Dictionary<string, Recording> Recordings = new Dictionary<string, Recording>();
        internal readonly List<ClipPost> ClipPosts = new List<ClipPost>();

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

        internal class Recording
        {
            public string State;
            public int ClipID;
        }

        internal class ClipPost
        {
            public string ClipUID;
            public string Route;
            public string Body;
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
