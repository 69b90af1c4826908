// Stand-in for the MinuteTraq server: recordings (Media) with their transcripts, and the import of
// a transcript file. Text transcripts (.txt, .srt, .vtt) become TranscriptLine rows; other formats
// (Word, PDF) are refused, as the stand-in reads no documents.
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using System.Web.Services;
using System.Web.Services.Description;
using System.Web.Services.Protocols;
using System.Xml.Serialization;
using M2Common;

namespace MinuteTraqServer
{
    public partial class Data_1_0
    {
        /// <summary>
        /// Recordings by key, meeting or media event (none: all, without their files), with the
        /// transcripts (and lines) of their meetings and media events when asked.
        /// </summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/MediaGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MediaGet(int MediaID, int MeetingID, int MediaEventID, bool fRetrieveTranscript)
        {
            Caller s = Begin();
            DB_1_0 result = s.Store.Get("Media", "MediaID", MediaID, "MeetingID", MeetingID, "MediaEventID", MediaEventID);
            if (MediaID == 0)
                foreach (DataRow r in result.Media.Rows) r["FileData"] = DBNull.Value;
            if (fRetrieveTranscript)
            {
                lock (s.Store.Lock)
                {
                    var meetings = new HashSet<int>(result.Media.Rows.Cast<DataRow>().Select(r => ToInt(r["MeetingID"])).Where(i => i != 0));
                    var events = new HashSet<int>(result.Media.Rows.Cast<DataRow>().Select(r => ToInt(r["MediaEventID"])).Where(i => i != 0));
                    if (MeetingID != 0) meetings.Add(MeetingID);
                    if (MediaEventID != 0) events.Add(MediaEventID);
                    s.Store.CopyWithOwnChildren(result, "Transcript", Live(s.Store.Db.Transcript).Where(t =>
                        meetings.Contains(ToInt(t["MeetingID"])) || events.Contains(ToInt(t["MediaEventID"]))));
                }
            }
            result.AcceptChanges();
            return result;
        }

        /// <summary>
        /// Stores a transcript file as the transcript of a meeting or media event (replacing the lines
        /// it had): one TranscriptLine per caption (.srt, .vtt) or line (.txt, an optional leading
        /// [h:]mm:ss giving its place), timed from the start of the recording.
        /// </summary>
        [WebMethod]
        [SoapDocumentMethod(Ns + "/TranscriptImport", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 TranscriptImport(int MeetingID, int MediaEventID, DateTime Published, [XmlElement(DataType = "base64Binary")] byte[] FileData, string FileFormat)
        {
            Caller s = Begin();
            if (MeetingID == 0 && MediaEventID == 0) throw Caller.Fault("A transcript belongs to a meeting or a media event.", true);
            if (FileData == null || FileData.Length == 0) throw Caller.Fault("The transcript file is empty.", true);
            List<KeyValuePair<decimal, string>> lines = ReadTranscript((FileFormat ?? "").Trim().TrimStart('.').ToLowerInvariant(), FileData);
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                DataRow meeting = MeetingID == 0 ? null : db.Meeting.Rows.Find(MeetingID);
                if (MeetingID != 0 && meeting == null) throw Caller.Fault("No meeting " + MeetingID + ".", true);
                if (MediaEventID != 0 && db.MediaEvent.Rows.Find(MediaEventID) == null) throw Caller.Fault("No media event " + MediaEventID + ".", true);
                Func<DataRow, bool> ofSame = r => MeetingID != 0 ? ToInt(r["MeetingID"]) == MeetingID : ToInt(r["MediaEventID"]) == MediaEventID;

                // lines are timed from the start of the recording (else the meeting, else publication)
                DataRow media = Live(db.Media).Where(ofSame).Where(r => r["Started"] != DBNull.Value).OrderBy(r => (DateTime)r["Started"]).FirstOrDefault();
                DateTime dStart = media != null ? (DateTime)media["Started"]
                                : meeting != null ? (DateTime)meeting["MeetingDate"]
                                : Published != DateTime.MinValue ? Published : DateTime.Now;
                dStart = dStart.ToUniversalTime();

                DataRow t = Live(db.Transcript).FirstOrDefault(ofSame) ?? s.Store.AddRow("Transcript", r =>
                {
                    r["MeetingID"] = MeetingID == 0 ? (object)DBNull.Value : MeetingID;
                    r["MediaEventID"] = MediaEventID == 0 ? (object)DBNull.Value : MediaEventID;
                });
                t["Published"] = Published == DateTime.MinValue ? (object)DBNull.Value : Published;
                t["IsViewable"] = Published != DateTime.MinValue && Published <= DateTime.Now;
                t["Updated"] = DateTime.Now;
                t["UpdatedUserID"] = s.UserID;
                int iTranscript = ToInt(t["TranscriptID"]);
                foreach (DataRow old in Live(db.TranscriptLine).Where(r => ToInt(r["TranscriptID"]) == iTranscript).ToList()) old.Delete();
                var added = new List<DataRow>();
                foreach (var line in lines)
                {
                    DateTime dTime = dStart.AddSeconds((double)line.Key);
                    added.Add(s.Store.AddRow("TranscriptLine", r =>
                    {
                        r["TranscriptID"] = iTranscript;
                        r["MediaPosition"] = line.Key;
                        r["OriginalMediaPosition"] = line.Key;
                        r["TranscriptLineTypeID"] = (byte)TranscriptLineType.Text;
                        r["Time"] = dTime;
                        r["Text"] = dTime.ToString("o", CultureInfo.InvariantCulture) + "~" + line.Value;
                    }));
                }
                s.Store.Save();
                Store.CopyRows(result, new[] { t });
                Store.CopyRows(result, added);
            }
            result.AcceptChanges();
            return result;
        }

        private static readonly Regex CueTime = new Regex(@"^\s*(?:(\d+):)?(\d{1,2}):(\d{2})(?:[.,](\d{1,3}))?\s*-->");
        private static readonly Regex LineTime = new Regex(@"^\s*\[?(?:(\d+):)?(\d{1,2}):(\d{2})(?:[.,](\d{1,3}))?\]?\s+(.*)$");

        private static decimal Seconds(Match m)
        {
            decimal d = (m.Groups[1].Success ? int.Parse(m.Groups[1].Value, CultureInfo.InvariantCulture) * 3600 : 0) +
                        int.Parse(m.Groups[2].Value, CultureInfo.InvariantCulture) * 60 + int.Parse(m.Groups[3].Value, CultureInfo.InvariantCulture);
            if (m.Groups[4].Success) d += decimal.Parse("0." + m.Groups[4].Value, CultureInfo.InvariantCulture);
            return d;
        }

        /// <summary>The (seconds into the recording, text) lines of a text transcript.</summary>
        private static List<KeyValuePair<decimal, string>> ReadTranscript(string format, byte[] data)
        {
            if (format != "txt" && format != "srt" && format != "vtt")
                throw Caller.Fault("Transcripts in " + (format.Length == 0 ? "this" : format) + " format are not read by the stand-in MinuteTraq server (txt, srt and vtt are).", true);
            string[] text;
            using (var reader = new StreamReader(new MemoryStream(data), Encoding.UTF8, true)) text = reader.ReadToEnd().Replace("\r\n", "\n").Replace('\r', '\n').Split('\n');
            var lines = new List<KeyValuePair<decimal, string>>();
            if (format == "txt")
            {
                foreach (string sLine in text.Where(x => x.Trim().Length > 0))
                {
                    Match m = LineTime.Match(sLine);
                    lines.Add(m.Success ? new KeyValuePair<decimal, string>(Seconds(m), m.Groups[5].Value.Trim()) : new KeyValuePair<decimal, string>(0, sLine.Trim()));
                }
                return lines;
            }
            // captions: a line "start --> end", then the caption's lines up to a blank line
            for (int i = 0; i < text.Length; i++)
            {
                Match m = CueTime.Match(text[i]);
                if (!m.Success) continue;
                var caption = new List<string>();
                while (i + 1 < text.Length && text[i + 1].Trim().Length > 0) caption.Add(text[++i].Trim());
                if (caption.Count > 0) lines.Add(new KeyValuePair<decimal, string>(Seconds(m), string.Join(" ", caption)));
            }
            return lines;
        }
    }
}
