/*
 * Wraps a media-manager SDK connection, a meeting data-service client and a caption web-service
 * client behind one class that creates, finds, updates and downloads events, folders, clips,
 * encoders and documents. CreateAndConnect is the only way to build an instance. It normalizes the
 * host and opens all three connections, and every other method relies on those connections. Most
 * methods are single pass-through calls, and null array results are turned into empty arrays.
 * Uploads send a file in 1 MiB chunks and register it as a clip, then a follow-up update sets its
 * event UID and dates. Downloads run on an async web client that is waited on by polling, and
 * progress is relayed through ProgressChanged.
 */
using System;
using System.IO;
using System.Linq;
using Tallerio.MediaManager.SDK;
using System.Reflection;
using TallerioPlatformClient.Models;
using TallerioPlatformClient.DTO.MeetingServer;

namespace TallerioPlatformClient
{
    public class GPDataClient
    {
        /// <summary>
        /// Every folder made by CreateFolder gets this type.
        /// </summary>
        private readonly string _folderType = "Meeting";
        /// <summary>
        /// Used by CreateClip, which has no source file to take an extension from.
        /// </summary>
        private readonly string _defaultClipExtension = "mp4";

        private string _memaHost;
        private string _memaKey;
        private string _memaKeyType;
        private MediaManager _mema;
        private GPDataServiceClient _GPDataServiceClient;
        private TallerioPlatformClient.GPCaptionService.CaptionsWebServicePortClient _captionClient;

        // notify for progress, PS: this only supports single threaded app
        public event EventHandler<GPProgressChangedEventArgs> ProgressChanged;

        // just raise the event
        protected virtual void RaiseProgressChangedEvent(GPProgressChangedEventArgs a)
        {
            // Copying the delegate to a local first means a handler removed between the null check
            // and the call cannot cause a null invocation.
            EventHandler<GPProgressChangedEventArgs> handler = this.ProgressChanged;
            if (handler != null)
            {
                handler(this, a);
            }
        }

        // convenience method
        private void ReportProgress(string message, double percentage, long newProgress = 0, long newTotal = 0)
        {
            this.RaiseProgressChangedEvent(new GPProgressChangedEventArgs()
            {
                Message = message,
                ProgressPercentage = percentage,
                NewProgress = newProgress,
                NewTotal = newTotal
            });
        }

        /// <summary>
        /// ProgressPercentage is nullable, but ReportProgress always fills it. NewProgress and
        /// NewTotal carry byte counts during downloads and default to 0 otherwise.
        /// </summary>
        public class GPProgressChangedEventArgs : EventArgs
        {
            public string Message { get; set; }
            public double? ProgressPercentage { get; set; }
            public long NewProgress { get; set; }
            public long NewTotal { get; set; }
        }        

        /// <summary>
        /// Private, so instances only come from CreateAndConnect, which also opens the connections.
        /// </summary>
        private GPDataClient(string gpHost, string gpKey, string gpKeyType)
        {
            _memaHost = gpHost;
            _memaKey = gpKey;
            _memaKeyType = gpKeyType;
        }

        public static GPDataClient CreateAndConnect(string gpHost, string gpKey, string gpKeyType)
        {
            var client = new GPDataClient(gpHost.Replace("http://", "").Replace("https://", "").Trim(new char[] { '/' }), gpKey, gpKeyType);
            client.ConnectMema();
            client.ConnectCaptionService();
            return client;
        }

        private void ConnectMema()
        {
            _mema = new MediaManager();
            _mema.ServerConnect(_memaHost, _memaKey, _memaKeyType);
            _GPDataServiceClient = GPDataServiceClient.ConnectMemaAPI(_memaHost, _memaKey, _memaKeyType);

        }

        private void ConnectCaptionService()
        {
            // The endpoint address is built from the stored host each time, by the property below.
            _captionClient = new TallerioPlatformClient.GPCaptionService.CaptionsWebServicePortClient("CaptionsWebServicePort",MemaCaptionServiceURL);
        }
        

        private string MemaCaptionServiceURL
        {
            get
            {
                var memaServerURL = _memaHost.ToLower();
                if (!memaServerURL.StartsWith("https"))
                {
                    if (!memaServerURL.StartsWith("http") || memaServerURL.StartsWith("http"))
                    {
                        memaServerURL = "https://" + memaServerURL;
                    }
                }

                return string.Format("{0}/sdk/captions.php", memaServerURL);
            }
        }

        public void CreateAgendaDocument(int eventID, Document doc)
        {
            _mema.UploadEventAgendaDocument(eventID, doc);
        }

        public KeyMapping[] CreateAgendaMetaDataTree(int eventID, MetaDataDataCollection metadataTree)
        {
            return _mema.ImportEventMetaData(eventID, metadataTree, true, true);
        }

        public int CreateCaptions(string clipUID, TallerioPlatformClient.GPCaptionService.Caption[] captions)
        {
            return _captionClient.LogCaptions(clipUID, captions);
        }

        /// <summary>
        /// Starts and finishes an upload without sending any chunks, so the registered clip has no
        /// media. It is given the mp4 extension and then updated with the event UID and dates.
        /// </summary>
        public int CreateClip(int folderID, DateTime clipDate, string clipTitle, string eventUID)
        {
            var folder = _mema.GetMediaVault(folderID);

            var uploadID = folder.StartUpload();
            folder.FinishUpload(uploadID);
            // RegisterUploadedFile turns the finished upload into a clip and returns its ID.
            // GetClip and UpdateClip are then needed, because event UID, Date and StartTime are
            // set only by the update.
            var clipID = folder.RegisterUploadedFile(uploadID, folderID, clipTitle, _defaultClipExtension);

            var clip = _mema.GetClip(clipID);
            clip.EventUID = eventUID;
            clip.Date = clipDate;
            clip.StartTime = clipDate;
            _mema.UpdateClip(clip);

            return clipID;
        }

        public int CreateClipFromVideoFile(FileInfo sourceFile, int folderID, DateTime clipDate, string clipTitle, string eventUID)
        {
            var folder = _mema.GetMediaVault(folderID);

            string uploadID;
            // The reader is disposed before FinishUpload, so the file is closed once all chunks
            // are sent.
            using (var reader = new BinaryReader(new FileStream(sourceFile.FullName, FileMode.Open, FileAccess.Read)))
            {
                uploadID = folder.StartUpload();
                long offset = 0;
                var chunkSize = 1024 * 1024;
                var fileSize = sourceFile.Length;

                // A 2,621,440-byte file goes up as 1,048,576 bytes at offset 0, 1,048,576 bytes at
                // 1,048,576, and 524,288 bytes at 2,097,152. An empty file sends nothing but is
                // still finished and registered.
                while (offset < fileSize)
                {
                    reader.BaseStream.Seek(offset, SeekOrigin.Begin);
                    // Shrinks only the last chunk so that no buffer reaches past the end of the
                    // file; the cast is safe because the remainder is below 1 MiB.
                    if (chunkSize > fileSize - offset)
                        chunkSize = (int)(fileSize - offset);

                    var buffer = new byte[chunkSize];
                    reader.Read(buffer, 0, chunkSize);
                    folder.SendChunk(uploadID, offset, buffer);

                    offset += chunkSize;
                }
            }

            folder.FinishUpload(uploadID);
            // The source extension without its dot, e.g. ".mov" becomes "mov", is what the clip is
            // registered with.
            var clipExtension = sourceFile.Extension.Trim(new char[] { '.' });
            var clipID = folder.RegisterUploadedFile(uploadID, folderID, clipTitle, clipExtension);

            var clip = _mema.GetClip(clipID);
            clip.EventUID = eventUID;
            clip.Date = clipDate;
            clip.StartTime = clipDate;
            _mema.UpdateClip(clip);

            return clipID;
        }

        public int CreateEncoder(CameraData encoder)
        {
            return _mema.CreateCamera(encoder);
        }

        public int CreateEvent(EventData newEvent)
        {
            return _mema.CreateEvent(newEvent);
        }
        public string CreateEventAPI(synEvent newEvent)
        {
            return _GPDataServiceClient.CreateEventAPI(newEvent, _memaHost);
        }
        public EventStart StartEventAPI(string uidEvent)
        {
            return _GPDataServiceClient.StartMeeting(_memaHost, uidEvent);
        }

        public string PauseEventAPI(string uidEvent)
        {
            return _GPDataServiceClient.PauseMeeting(_memaHost, uidEvent);
        }
        public string StopMeetingAPI(string uidEvent)
        {
            return _GPDataServiceClient.StopMeeting(_memaHost, uidEvent);
        }
        public GPEncoderStatus GetEncoderStatusAPI(string uidEvent)
        {
            return _GPDataServiceClient.GetMeetingStatus(_memaHost, uidEvent);
        }
        public string GetMeetingStreamURL(string uidEvent)
        {
            return _GPDataServiceClient.GetMeetingStreamURL(_memaHost, uidEvent);
        }

        public string EventTiemStamp(TimeStamp timeStamp,string clipUID)
        {
            return _GPDataServiceClient.EventTiemStamp(timeStamp, clipUID);
        }

        public string AgendaSyncAPI(Root root, string clipID)
        {
            return _GPDataServiceClient.AgendaSync(root, clipID);
        }

        public string ResumeMeetingAPI(string uidEvent)
        {
            return _GPDataServiceClient.ResumeMeeting(_memaHost, uidEvent);
        }

        /// <summary>
        /// CreatedDate is local time. Views are assigned only for a non-empty collection, and a
        /// null or empty one leaves the folder's views unset.
        /// </summary>
        public int CreateFolder(string folderName, IntegerCollection viewIDs)
        {
            var folder = new FolderData()
            {
                CreatedDate = DateTime.Now,
                Name = folderName,
                Type = _folderType
            };

            if (viewIDs != null && viewIDs.Count > 0) folder.Views = viewIDs;

            return _mema.CreateFolder(folder);
        }

        public void CreateMinutesDocument(int clipID, Document doc, string minutesName)
        {
            _mema.UploadClipMinutesDocument(clipID, doc, minutesName);
        }

        /// <summary>
        /// Takes a file path rather than an in-memory Document and uses the SDK's path-based
        /// upload.
        /// </summary>
        public void CreateMinutesDocument(int clipID, string docPath, string minutesName)
        {
            _mema.UploadClipMinutesDocumentXL(clipID, minutesName, docPath, minutesName);
        }

        public KeyMapping[] CreateMinutesMetaDataTree(int clipID, MetaDataDataCollection metadataTree)
        {
            return _mema.ImportClipMetaData(clipID, metadataTree, true, true);
        }

        public ClipData GetClipByID(int clipID)
        {
            return _mema.GetClip(clipID);
        }

        /// <summary>
        /// Matches EventUID by exact, case-sensitive equality and returns null when no clip in the
        /// folder has it.
        /// </summary>
        public ClipData SearchForClipByEventUID(int folderID, string eventUID)
        {
            var clipsInFolder = _mema.GetClips(folderID) ?? new ClipData[] { };

            return clipsInFolder.FirstOrDefault(x => x.EventUID == eventUID);
        }

        /// <summary>
        /// Returns false without downloading when the clip's media vault URL is not absolute. It
        /// returns true after a completed download and rethrows any download error.
        /// </summary>
        public bool DownloadClipByID(int clipID, string destPath)
        {
            var retVal = false;
            var clip = GetClipByID(clipID);

            var server = _mema.GetMediaVault(clip.FolderID);

            if (Uri.TryCreate(server.Url, UriKind.Absolute, out var _uri))
            {
                var protocol = _uri.Scheme;
                var hostName = _uri.Authority;
                // Only the scheme and authority of the vault URL are kept. The path is fixed, and
                // the query carries the SDK's server value and the clip ID.
                var urlToDownload = string.Format("{0}://{1}/MediaVault/Download.aspx?server={2}&clip_id={3}", protocol, hostName, _mema.Server, clipID);
                using (var wc = new TallerioPlatformClient.GPUtil.WebClientExtended())
                {
                    bool complete = false;
                    Exception downloadError = null;

                    wc.DownloadProgressChanged += (x, y) =>
                    {
                        // overall progress
                        this.ReportProgress($"Downloading clip {clipID}", (double)y.ProgressPercentage, y.BytesReceived, y.TotalBytesToReceive);
                    };

                    // Sets both flags from the completion callback, which the polling loop below
                    // reads.
                    wc.DownloadFileCompleted += (x, y) =>
                    {
                        downloadError = y.Error;
                        complete = true;
                    };

                    // Events are raised on pool threads so the blocking wait below can see them.
                    var syncContext = System.Threading.SynchronizationContext.Current;
                    System.Threading.SynchronizationContext.SetSynchronizationContext(null);
                    try
                    {
                        wc.DownloadFileAsync(new Uri(urlToDownload), destPath);
                    }
                    finally
                    {
                        // Restores the caller's context right after the download starts, so only
                        // the start of the download sees the null context.
                        System.Threading.SynchronizationContext.SetSynchronizationContext(syncContext);
                    }

                    // blocking wait
                    while (!complete || downloadError != null)
                    {
                        if (downloadError != null)
                        {
                            throw downloadError;
                        }
                        System.Threading.Thread.Sleep(10);
                    }
                }

                retVal = true;
            }

            return retVal;

        }

        public MinutesDocumentData[] GetClipMinutesDocumentsByID(int clipID)
        {
            return _mema.GetClipMinutesDocuments(clipID) ?? new MinutesDocumentData[] { };
        }

        public CameraData[] GetEncoders()
        {
            return _mema.GetCameras() ?? new CameraData[] { };
        }
        
        /// <summary>
        /// Fetches events from one day before to one day after the start, then keeps the first one
        /// whose name, exact start time and folder all match.
        /// </summary>
        public EventData GetEventByDetails(string eventName, DateTime eventStart, int folderID)
        {
            var events = GetEvents(eventStart.AddDays(-1), (eventStart.AddDays(1)));
            return events.FirstOrDefault(x => IsEventDetailsMatch(x, eventName, eventStart, folderID));
        }

        public EventData GetEventByID(int eventID)
        {
            return _mema.GetEvent(eventID);
        }

        public EventData GetEventByGUIDAPI(string GUID)
        {
            return _GPDataServiceClient.GetEventByGUIDAPI(GUID, _memaHost);
        }

        public EventData GetEventByIDAPI(int ID)
        {
            return _GPDataServiceClient.GetEventByIDAPI(ID, _memaHost);
        }

        public EventData[] GetEvents(DateTime dateFrom, DateTime dateTo)
        {
            return _mema.GetEventsByDateRange(dateFrom, dateTo) ?? new EventData[] { };
        }

        public EventData[] GetAllEvents() {
            return _mema.GetEvents() ?? new EventData[] { };
        }

        public FolderData GetFolderByName(string folderName)
        {
            // Compares lower-cased names with null treated as empty, so a null folderName matches
            // the first folder whose name is null or empty.
            return GetFolders().FirstOrDefault(x => (x.Name ?? "").ToLower() == (folderName ?? "").ToLower());
        }

        public FolderData[] GetFolders()
        {
            return _mema.GetFolders() ?? new FolderData[] { };
        }

        public TemplateData[] GetTemplates()
        {
            return _mema.GetTemplates() ?? new TemplateData[] { };
        }

        public ViewData[] GetViews()
        {
            return _mema.GetViews() ?? new ViewData[] { };
        }

        public void UpdateClip(ClipData clip)
        {
            _mema.UpdateClip(clip);
        }

        public void UpdateEncoder(CameraData cam)
        {
            _mema.UpdateCamera(cam);
        }

        public void UpdateEvent(EventData ev)
        {
            _mema.UpdateEvent(ev);
        }
        public string UpdateEventAPI(synEvent newEvent,int id)
        {
            return _GPDataServiceClient.UpdateEventAPI(newEvent, _memaHost, id);
        }
        public void DeleteMinutesDocument(string minUID)
        {
            _mema.DeleteMinutesDocument(minUID);
        }

        /// <summary>
        /// All three conditions must hold: a case-insensitive name, a StartTime equal to the tick,
        /// and the same folder ID. A null event never matches.
        /// </summary>
        private bool IsEventDetailsMatch(EventData event1, string eventName2, DateTime eventStart2, int folderID2)
        {
            if (event1 == null) return false;

            return ((event1.Name ?? "").ToLower() == (eventName2 ?? "").ToLower())
                    & event1.StartTime == eventStart2
                    & event1.FolderID == folderID2;
        }

    }
}
