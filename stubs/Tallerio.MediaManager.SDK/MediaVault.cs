// Stand-in for the Tallerio MediaManager SDK: the media vault of a folder, which takes chunked
// uploads and registers them as clips. Uploaded bytes are kept in the server's in-memory store and
// downloaded from the vault's address (VaultDownloads, on 127.0.0.1).
using System;

namespace Tallerio.MediaManager.SDK
{
    public class MediaVault
    {
        private readonly MediaStore _store;

        internal MediaVault(MediaStore store, string server, int folderID)
        {
            _store = store;
            Url = string.Format("http://{0}/MediaVault/", VaultDownloads.Authority);
        }

        /// <summary>Address of the vault; downloads go to its MediaVault/Download.aspx.</summary>
        public string Url { get; private set; }

        public string StartUpload()
        {
            var uploadID = Guid.NewGuid().ToString("N");
            lock (_store.Sync)
            {
                _store.Uploads.Add(uploadID, new MediaStore.Upload());
            }
            return uploadID;
        }

        public void SendChunk(string uploadID, long offset, byte[] chunk)
        {
            lock (_store.Sync)
            {
                var upload = GetUpload(uploadID);
                if (upload.Finished)
                    throw new InvalidOperationException("Upload " + uploadID + " is already finished.");
                upload.Data.Position = offset;
                upload.Data.Write(chunk, 0, chunk.Length);
            }
        }

        public void FinishUpload(string uploadID)
        {
            lock (_store.Sync)
            {
                GetUpload(uploadID).Finished = true;
            }
        }

        /// <summary>Makes a clip of the uploaded bytes in the given folder and returns its ID.</summary>
        public int RegisterUploadedFile(string uploadID, int folderID, string title, string extension)
        {
            lock (_store.Sync)
            {
                var upload = GetUpload(uploadID);
                if (!_store.Folders.Exists(f => f.ID == folderID))
                    throw new ArgumentException("Folder " + folderID + " does not exist.", "folderID");

                var clip = new ClipData
                {
                    ID = _store.NextID(),
                    UID = Guid.NewGuid().ToString(),
                    Name = title,
                    FolderID = folderID,
                    Date = DateTime.Now,
                    StartTime = DateTime.Now,
                    FileName = title + "." + extension,
                    Status = "Private"
                };
                _store.Clips.Add(clip);
                _store.ClipMedia[clip.ID] = upload.Data.ToArray();
                _store.Uploads.Remove(uploadID);
                _store.Save();
                return clip.ID;
            }
        }

        private MediaStore.Upload GetUpload(string uploadID)
        {
            MediaStore.Upload upload;
            if (uploadID == null || !_store.Uploads.TryGetValue(uploadID, out upload))
                throw new ArgumentException("Unknown upload " + uploadID + ".", "uploadID");
            return upload;
        }
    }
}
