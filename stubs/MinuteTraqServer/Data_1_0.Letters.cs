// Stand-in for the MinuteTraq server: the letter factory's data (LetterGet). The minutes (by ID, by meeting,
// or the letter's) with their meeting and items, the legislative files the items name with their recipients
// and the legal notices that came from them, the minutes' letters and their items, the recipients of these
// and of the distribution lists, and the lists; documents (file columns) left out.
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Web.Services;
using System.Web.Services.Description;
using System.Web.Services.Protocols;
using M2Common;

namespace MinuteTraqServer
{
    public partial class Data_1_0
    {
        [WebMethod]
        [SoapDocumentMethod(Ns + "/LetterGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 LetterGet(long LetterID, int MinutesID, int MeetingID)
        {
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                DataRow letter = Live(db.Letter).FirstOrDefault(r => LetterID != 0 && Convert.ToInt64(r["LetterID"]) == LetterID);
                if (letter != null) MinutesID = ToInt(letter["MinutesID"]);
                DataRow minutes = Live(db.Minutes).FirstOrDefault(r => MinutesID != 0 ? ToInt(r["MinutesID"]) == MinutesID : MeetingID != 0 && ToInt(r["MeetingID"]) == MeetingID);
                if (minutes != null)
                {
                    int id = ToInt(minutes["MinutesID"]);
                    CopyWithoutFiles(result, new[] { minutes });
                    Store.CopyRows(result, Live(db.Meeting).Where(m => ToInt(m["MeetingID"]) == ToInt(minutes["MeetingID"])));
                    var items = Live(db.MinutesItem).Where(i => ToInt(i["MinutesID"]) == id).ToList();
                    CopyWithoutFiles(result, items);
                    var fileIds = new HashSet<int>(items.Select(i => ToInt(i["ResolutionID"])).Where(x => x != 0));
                    CopyWithoutFiles(result, Live(db.Resolution).Where(r => fileIds.Contains(ToInt(r["ResolutionID"]))));
                    var fileRecipients = Live(db.ResolutionRecipient).Where(r => fileIds.Contains(ToInt(r["ResolutionID"]))).ToList();
                    Store.CopyRows(result, fileRecipients);
                    CopyWithoutFiles(result, Live(db.LegalNotice).Where(r => fileIds.Contains(ToInt(r["OriginResolutionID"]))));
                    var letters = Live(db.Letter).Where(r => ToInt(r["MinutesID"]) == id).ToList();
                    var letterIds = new HashSet<int>(letters.Select(r => ToInt(r["LetterID"])));
                    var listRecipients = Live(db.DistributionListRecipient).ToList();
                    CopyRecipients(result, db, letters.Concat(fileRecipients).Concat(listRecipients));
                    Store.CopyRows(result, Live(db.DistributionList));
                    Store.CopyRows(result, listRecipients);
                    Store.CopyRows(result, letters);
                    Store.CopyRows(result, Live(db.LetterItem).Where(r => letterIds.Contains(ToInt(r["LetterID"]))));
                }
            }
            result.AcceptChanges();
            return result;
        }

        /// <summary>The Recipient rows that the rows name (RecipientID).</summary>
        private static void CopyRecipients(DB_1_0 result, DB_1_0 db, IEnumerable<DataRow> rows)
        {
            var recipientIds = new HashSet<int>(rows.Select(r => ToInt(r["RecipientID"])));
            Store.CopyRows(result, Live(db.Recipient).Where(r => recipientIds.Contains(ToInt(r["RecipientID"]))));
        }
    }
}
