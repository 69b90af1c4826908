// Stand-in for the Tallerio MediaManager SDK: the connection to a media-manager server, with the
// calls that 018, 003, 012 and 020 make. The server is not reachable here, so its data lives in an
// in-memory store per server name (MediaStore); every call works on that data.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;

namespace Tallerio.MediaManager.SDK
{
    public class MediaManager : IDisposable
    {
        private MediaStore _store;

        public IWebProxy Proxy { get; set; }

        /// <summary>The server this connection was opened on.</summary>
        public string Server { get; private set; }

        #region Connection

        /// <summary>Connects with a site key that is good until the given time.</summary>
        public void ServerConnect(string server, string key, DateTime expires)
        {
            if (expires <= DateTime.Now)
                throw new ArgumentException("The connection expiry is in the past.", "expires");
            Open(server, key);
        }

        /// <summary>Connects with a preshared key of the given type.</summary>
        public void ServerConnect(string server, string key, string keyType)
        {
            Open(server, key);
        }

        private void Open(string server, string key)
        {
            if (string.IsNullOrEmpty(server)) throw new ArgumentException("No server given.", "server");
            if (string.IsNullOrEmpty(key)) throw new ArgumentException("No key given.", "key");
            Server = server;
            _store = MediaStore.ForServer(server);
            PlatformApi.Register(server);
        }

        public void Disconnect()
        {
            _store = null;
        }

        public void Dispose()
        {
            Disconnect();
        }

        private MediaStore Store
        {
            get
            {
                if (_store == null) throw new InvalidOperationException("Not connected to a media-manager server.");
                return _store;
            }
        }

        #endregion

        public void LogMessage(string message, string applicationName, string className, int priority)
        {
            var store = Store;
            lock (store.Sync)
            {
                store.Log.Add(new MediaStore.LogRecord
                {
                    Time = DateTime.Now,
                    Message = message,
                    ApplicationName = applicationName,
                    ClassName = className,
                    Priority = priority
                });
                store.Save();
            }
        }

        #region Events

        public int CreateEvent(EventData ev)
        {
            var store = Store;
            lock (store.Sync)
            {
                var stored = ev.Copy();
                stored.ID = store.NextID();
                stored.UID = Guid.NewGuid().ToString();
                store.Events.Add(stored);
                store.Save();
                return stored.ID;
            }
        }

        public EventData GetEvent(int eventID)
        {
            var store = Store;
            lock (store.Sync)
            {
                var ev = store.Events.FirstOrDefault(x => x.ID == eventID);
                return ev == null ? null : ev.Copy();
            }
        }

        public EventData[] GetEvents()
        {
            var store = Store;
            lock (store.Sync)
            {
                return store.Events.Select(x => x.Copy()).ToArray();
            }
        }

        /// <summary>Events whose start time falls in the range, both ends included.</summary>
        public EventData[] GetEventsByDateRange(DateTime from, DateTime to)
        {
            var store = Store;
            lock (store.Sync)
            {
                return store.Events.Where(x => x.StartTime >= from && x.StartTime <= to).Select(x => x.Copy()).ToArray();
            }
        }

        public void UpdateEvent(EventData ev)
        {
            var store = Store;
            lock (store.Sync)
            {
                int index = IndexOf(store.Events, x => x.ID == ev.ID, "Event", ev.ID);
                var stored = ev.Copy();
                stored.UID = store.Events[index].UID;
                store.Events[index] = stored;
                store.Save();
            }
        }

        public void UploadEventAgendaDocument(int eventID, Document doc)
        {
            var store = Store;
            lock (store.Sync)
            {
                var ev = store.Events[IndexOf(store.Events, x => x.ID == eventID, "Event", eventID)];
                var fileName = FileName(doc.Location ?? doc.Description ?? ev.Name, doc.FileExtension);
                store.AgendaDocuments[eventID] = new MediaStore.StoredDocument
                {
                    FileName = fileName,
                    Description = doc.Description,
                    Contents = doc.FileContents ?? new byte[0]
                };
                ev.AgendaFile = fileName;
                store.Save();
            }
        }

        public KeyMapping[] ImportEventMetaData(int eventID, MetaDataDataCollection metaData, bool replaceExisting, bool includeChildren)
        {
            var store = Store;
            lock (store.Sync)
            {
                IndexOf(store.Events, x => x.ID == eventID, "Event", eventID);
                return ImportMetaData(store, store.EventMetaData, eventID, metaData, replaceExisting, includeChildren);
            }
        }

        #endregion

        #region Clips

        public MediaVault GetMediaVault(int folderID)
        {
            var store = Store;
            lock (store.Sync)
            {
                IndexOf(store.Folders, x => x.ID == folderID, "Folder", folderID);
            }
            return new MediaVault(store, Server, folderID);
        }

        public ClipData GetClip(int clipID)
        {
            var store = Store;
            lock (store.Sync)
            {
                var clip = store.Clips.FirstOrDefault(x => x.ID == clipID);
                return clip == null ? null : clip.Copy();
            }
        }

        public ClipData[] GetClips(int folderID)
        {
            var store = Store;
            lock (store.Sync)
            {
                return store.Clips.Where(x => x.FolderID == folderID).Select(x => x.Copy()).ToArray();
            }
        }

        public void UpdateClip(ClipData clip)
        {
            var store = Store;
            lock (store.Sync)
            {
                int index = IndexOf(store.Clips, x => x.ID == clip.ID, "Clip", clip.ID);
                var stored = clip.Copy();
                stored.UID = store.Clips[index].UID;
                stored.FileName = store.Clips[index].FileName;
                stored.MinutesFile = store.Clips[index].MinutesFile;
                store.Clips[index] = stored;
                store.Save();
            }
        }

        public KeyMapping[] ImportClipMetaData(int clipID, MetaDataDataCollection metaData, bool replaceExisting, bool includeChildren)
        {
            var store = Store;
            lock (store.Sync)
            {
                IndexOf(store.Clips, x => x.ID == clipID, "Clip", clipID);
                return ImportMetaData(store, store.ClipMetaData, clipID, metaData, replaceExisting, includeChildren);
            }
        }

        public void UploadClipMinutesDocument(int clipID, Document doc, string minutesName)
        {
            AddMinutes(clipID, minutesName, doc.Description, doc.FileExtension, doc.FileContents);
        }

        /// <summary>Same as UploadClipMinutesDocument, for a (large) document read from a file.</summary>
        public void UploadClipMinutesDocumentXL(int clipID, string minutesName, string filePath, string description)
        {
            AddMinutes(clipID, minutesName, description, Path.GetExtension(filePath), File.ReadAllBytes(filePath));
        }

        private void AddMinutes(int clipID, string minutesName, string description, string extension, byte[] contents)
        {
            var store = Store;
            lock (store.Sync)
            {
                var clip = store.Clips[IndexOf(store.Clips, x => x.ID == clipID, "Clip", clipID)];
                store.MinutesDocuments.Add(new MediaStore.StoredMinutes
                {
                    ClipID = clipID,
                    Data = new MinutesDocumentData { UID = Guid.NewGuid().ToString(), Name = minutesName },
                    Description = description,
                    Extension = (extension ?? "").TrimStart('.'),
                    Contents = contents ?? new byte[0]
                });
                clip.MinutesFile = FileName(minutesName, extension);
                store.Save();
            }
        }

        public MinutesDocumentData[] GetClipMinutesDocuments(int clipID)
        {
            var store = Store;
            lock (store.Sync)
            {
                return store.MinutesDocuments.Where(x => x.ClipID == clipID).Select(x => x.Data.Copy()).ToArray();
            }
        }

        public void DeleteMinutesDocument(string minutesUID)
        {
            var store = Store;
            lock (store.Sync)
            {
                int index = IndexOf(store.MinutesDocuments, x => x.Data.UID == minutesUID, "Minutes document", minutesUID);
                var removed = store.MinutesDocuments[index];
                store.MinutesDocuments.RemoveAt(index);

                // The clip names the last minutes document still attached to it, or none.
                var clip = store.Clips.FirstOrDefault(x => x.ID == removed.ClipID);
                if (clip != null)
                {
                    var last = store.MinutesDocuments.LastOrDefault(x => x.ClipID == removed.ClipID);
                    clip.MinutesFile = last == null ? null : FileName(last.Data.Name, last.Extension);
                }
                store.Save();
            }
        }

        #endregion

        #region Folders, cameras, views, templates

        public int CreateFolder(FolderData folder)
        {
            var store = Store;
            lock (store.Sync)
            {
                var stored = folder.Copy();
                stored.ID = store.NextID();
                store.Folders.Add(stored);
                store.Save();
                return stored.ID;
            }
        }

        public FolderData[] GetFolders()
        {
            var store = Store;
            lock (store.Sync)
            {
                return store.Folders.Select(x => x.Copy()).ToArray();
            }
        }

        public int CreateCamera(CameraData camera)
        {
            var store = Store;
            lock (store.Sync)
            {
                var stored = camera.Copy();
                stored.ID = store.NextID();
                store.Cameras.Add(stored);
                store.Save();
                return stored.ID;
            }
        }

        public CameraData[] GetCameras()
        {
            var store = Store;
            lock (store.Sync)
            {
                return store.Cameras.Select(x => x.Copy()).ToArray();
            }
        }

        public void UpdateCamera(CameraData camera)
        {
            var store = Store;
            lock (store.Sync)
            {
                store.Cameras[IndexOf(store.Cameras, x => x.ID == camera.ID, "Camera", camera.ID)] = camera.Copy();
                store.Save();
            }
        }

        public ViewData[] GetViews()
        {
            var store = Store;
            lock (store.Sync)
            {
                return store.Views.Select(x => x.Copy()).ToArray();
            }
        }

        public TemplateData[] GetTemplates()
        {
            var store = Store;
            lock (store.Sync)
            {
                return store.Templates.Select(x => x.Copy()).ToArray();
            }
        }

        #endregion

        #region Helpers

        private static int IndexOf<T>(List<T> items, Predicate<T> match, string what, object id)
        {
            int index = items.FindIndex(match);
            if (index < 0) throw new ArgumentException(string.Format("{0} {1} does not exist.", what, id));
            return index;
        }

        private static string FileName(string name, string extension)
        {
            extension = (extension ?? "").TrimStart('.');
            return extension.Length == 0 ? name : name + "." + extension;
        }

        /// <summary>
        /// Gives every node (and, when asked, its children) a server ID and returns the caller's
        /// ForeignID next to it, in tree order.
        /// </summary>
        private static KeyMapping[] ImportMetaData(MediaStore store, Dictionary<string, MediaStore.StoredMetaData> target,
            int ownerID, MetaDataDataCollection metaData, bool replaceExisting, bool includeChildren)
        {
            string prefix = ownerID + "/";
            if (replaceExisting)
            {
                foreach (var key in target.Keys.Where(k => k.StartsWith(prefix)).ToList())
                    target.Remove(key);
            }

            var mappings = new List<KeyMapping>();
            AddNodes(store, target, prefix, 0, metaData, includeChildren, mappings);
            store.Save();
            return mappings.ToArray();
        }

        private static void AddNodes(MediaStore store, Dictionary<string, MediaStore.StoredMetaData> target, string prefix,
            int parentID, MetaDataDataCollection nodes, bool includeChildren, List<KeyMapping> mappings)
        {
            if (nodes == null) return;
            foreach (var node in nodes)
            {
                var stored = new MediaStore.StoredMetaData { TallerioID = store.NextID(), ParentID = parentID, Node = node };
                target[prefix + stored.TallerioID] = stored;
                mappings.Add(new KeyMapping { ForeignID = node.ForeignID, TallerioID = stored.TallerioID });
                if (includeChildren)
                    AddNodes(store, target, prefix, stored.TallerioID, node.Children, true, mappings);
            }
        }

        #endregion
    }
}
