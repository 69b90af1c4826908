// Stand-in for the MinuteTraq server: AgendaImport and MinutesImport, which read the items of an agenda
// or minutes from a document made outside the program (020 frmAgenda and frmMinutes, Import Agenda):
// each paragraph of a .docx (through DocumentFormat.OpenXml), .rtf or plain text document becomes an
// item. The importing hints are not read.
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using DocumentFormat.OpenXml.Packaging;
using DocumentFormat.OpenXml.Wordprocessing;
using M2Common;

namespace MinuteTraqServer
{
    public partial class Data_1_0
    {
        /// <summary>
        /// The meeting's agenda (table "Agenda") or minutes ("Minutes"), a new one when it has none, with
        /// one Statement item for each paragraph, in order, as new rows that the caller saves with the
        /// record (which gives the outline format the caller takes on); saved here when SaveImmediately.
        /// </summary>
        private DB_1_0 Import(string table, byte[] document, long meetingID, bool saveImmediately)
        {
            Caller s = Begin();
            if (document == null || document.Length == 0) throw Caller.Fault("The document is empty.", true);
            List<string> paragraphs = Paragraphs(document);
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                if (s.Store.Db.Meeting.Rows.Find(meetingID) == null) throw Caller.Fault("No meeting " + meetingID + ".", true);
                Store.CopyRows(result, s.Store.Rows(table, "MeetingID", meetingID).Take(1));
            }
            result.AcceptChanges();
            DataTable records = result.Tables[table], items = result.Tables[table + "Item"];
            DataRow record = records.Rows.Count > 0 ? records.Rows[0] : null;
            if (record == null)
            {
                record = records.NewRow();
                record["MeetingID"] = meetingID;
                Store.FillRequired(record);
                records.Rows.Add(record);
            }
            // the items are numbered 1., 2., 3. unless the record has an outline format of its own
            if (record["OutlineFormatID"] == DBNull.Value) record["OutlineFormatID"] = (byte)OutlineFormat.Number;
            short n = 0;
            foreach (string p in paragraphs)
            {
                DataRow item = items.NewRow();
                item[table + "ID"] = record[table + "ID"];
                item["Title"] = p;
                item["MinutesItemTypeID"] = (byte)MinutesItemType.Statement;
                item["ItemNum"] = item["Sort"] = ++n;
                Store.FillRequired(item);
                items.Rows.Add(item);
            }
            return saveImmediately ? Save(result) : result;
        }

        /// <summary>The paragraphs of a .docx, .rtf or plain text document that hold text.</summary>
        private static List<string> Paragraphs(byte[] document)
        {
            IEnumerable<string> lines;
            if (document.Length > 1 && document[0] == 'P' && document[1] == 'K')
            {
                using (WordprocessingDocument doc = WordprocessingDocument.Open(new MemoryStream(document), false))
                    lines = doc.MainDocumentPart.Document.Body.Descendants<Paragraph>().Select(p => p.InnerText).ToList();
            }
            else
            {
                string text = new StreamReader(new MemoryStream(document), Encoding.UTF8, true).ReadToEnd();
                if (text.StartsWith(@"{\rtf", StringComparison.Ordinal)) text = RtfText(text);
                else if (text.IndexOf('\0') >= 0 || text.StartsWith("%PDF", StringComparison.Ordinal))
                    throw Caller.Fault("The stand-in server reads .docx, .rtf and plain text documents only.", true);
                lines = text.Split('\r', '\n');
            }
            return lines.Select(l => l.Trim()).Where(l => l.Length > 0).ToList();
        }

        private static readonly Regex RtfControl = new Regex(@"\G\\(?:([a-zA-Z]+)(-?\d+)? ?|'([0-9a-fA-F]{2})|(.))", RegexOptions.Singleline);

        /// <summary>Groups that hold no text of the document.</summary>
        private static readonly HashSet<string> RtfDestinations = new HashSet<string>
        {
            "fonttbl", "colortbl", "stylesheet", "info", "pict", "header", "footer", "listtable", "listoverridetable",
            "rsidtbl", "generator", "themedata", "latentstyles", "datastore", "xmlnstbl"
        };

        /// <summary>The text of an RTF document: \par, \line and \row break lines, control words go.</summary>
        private static string RtfText(string rtf)
        {
            var sb = new StringBuilder();
            var outer = new Stack<bool>();
            bool skip = false;
            for (int i = 0; i < rtf.Length; i++)
            {
                char c = rtf[i];
                if (c == '{') outer.Push(skip);
                else if (c == '}') skip = outer.Count > 0 && outer.Pop();
                else if (c != '\\') { if (c != '\r' && c != '\n' && !skip) sb.Append(c); }
                else
                {
                    Match m = RtfControl.Match(rtf, i);
                    if (!m.Success) break;
                    i += m.Length - 1;
                    string word = m.Groups[1].Value;
                    if (m.Groups[4].Value == "*" || RtfDestinations.Contains(word)) skip = true;
                    if (skip) continue;
                    if (m.Groups[3].Success) sb.Append(Encoding.GetEncoding(1252).GetString(new[] { Convert.ToByte(m.Groups[3].Value, 16) }));
                    else if (m.Groups[4].Success)
                    {
                        string symbol = m.Groups[4].Value;
                        sb.Append(@"\{}".Contains(symbol) ? symbol : symbol == "~" ? " " : "\r\n".Contains(symbol) ? "\n" : "");
                    }
                    else if (word == "par" || word == "line" || word == "row") sb.Append('\n');
                    else if (word == "tab" || word == "cell") sb.Append('\t');
                    else if (word == "u" && m.Groups[2].Success)
                    {
                        // the character, then its stand-in for older readers (one character or \'xx) is passed over
                        sb.Append((char)(short)int.Parse(m.Groups[2].Value));
                        if (string.CompareOrdinal(rtf, i + 1, @"\'", 0, 2) == 0) i += 4;
                        else if (i + 1 < rtf.Length && rtf[i + 1] != '\\' && rtf[i + 1] != '{' && rtf[i + 1] != '}') i++;
                    }
                }
            }
            return sb.ToString();
        }
    }
}
