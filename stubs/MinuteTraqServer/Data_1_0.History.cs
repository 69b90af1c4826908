// Stand-in for the MinuteTraq server: the history rows (History) that come with the records they
// tell of, for the client's History window.
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using M2Common;

namespace MinuteTraqServer
{
    public partial class Data_1_0
    {
        /// <summary>Adds to the result the history rows of the agendas in it.</summary>
        private static void AddAgendaHistory(Caller s, DB_1_0 result)
        {
            lock (s.Store.Lock)
            {
                var ids = new HashSet<int>(result.Agenda.Rows.Cast<DataRow>().Select(r => Convert.ToInt32(r["AgendaID"])));
                Store.CopyRows(result, Live(s.Store.Db.History).Where(h => h["AgendaID"] != DBNull.Value && ids.Contains(Convert.ToInt32(h["AgendaID"]))));
            }
            result.AcceptChanges();
        }
    }
}
