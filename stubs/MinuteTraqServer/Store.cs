// Stand-in for the MinuteTraq server: the data of one agency, held in the typed DataSet
// M2Common.DB_1_0 and saved as XML (<data folder>/<agency>.xml). The agency "master" is seeded on
// first use. All reads and writes go through a lock on the store.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Configuration;
using System.Data;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Web.Hosting;
using M2Common;

namespace MinuteTraqServer
{
    public class Store
    {
        private static readonly Dictionary<string, Store> mStores = new Dictionary<string, Store>(StringComparer.OrdinalIgnoreCase);

        public readonly string Agency;
        public readonly DB_1_0 Db;
        public readonly object Lock = new object();
        private readonly string mPath;

        private Store(string agency, string path, DB_1_0 db)
        {
            Agency = agency;
            mPath = path;
            Db = db;
        }

        /// <summary>Folder of the data files: MINUTETRAQ_SERVER_DATA, else the DataFolder setting, else App_Data.</summary>
        public static string DataFolder
        {
            get
            {
                string sFolder = Environment.GetEnvironmentVariable("MINUTETRAQ_SERVER_DATA");
                if (string.IsNullOrEmpty(sFolder)) sFolder = ConfigurationManager.AppSettings["DataFolder"];
                if (string.IsNullOrEmpty(sFolder))
                    sFolder = Path.Combine(HostingEnvironment.ApplicationPhysicalPath ?? AppDomain.CurrentDomain.BaseDirectory, "App_Data");
                return sFolder;
            }
        }

        /// <summary>The store of an agency; Nothing when the agency has no data (only master is seeded).</summary>
        public static Store Open(string agency)
        {
            if (string.IsNullOrEmpty(agency) || agency.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 || agency.StartsWith(".")) return null;
            lock (mStores)
            {
                Store oStore;
                if (mStores.TryGetValue(agency, out oStore)) return oStore;
                Directory.CreateDirectory(DataFolder);
                string sPath = Path.Combine(DataFolder, agency.ToLowerInvariant() + ".xml");
                var db = NewSet();
                ApiHandler.AddSpeakerItemTable(db);
                if (File.Exists(sPath))
                {
                    db.ReadXml(sPath, XmlReadMode.IgnoreSchema);
                    db.AcceptChanges();
                    oStore = new Store(agency, sPath, db);
                    Seed.Lookups(oStore);
                    if (db.HasChanges()) oStore.Save();
                }
                else if (string.Equals(agency, "master", StringComparison.OrdinalIgnoreCase))
                {
                    oStore = new Store(agency, sPath, db);
                    Seed.Fill(oStore);
                    oStore.Save();
                }
                else
                {
                    return null;
                }
                mStores[agency] = oStore;
                return oStore;
            }
        }

        public static DB_1_0 NewSet()
        {
            var db = new DB_1_0 { EnforceConstraints = false };
            // the fields the program keeps beside the schema (021 FieldsWithoutSchema): an item's speaker sign-up policy
            foreach (DataTable t in new DataTable[] { db.AgendaItem, db.MinutesItem })
            {
                t.Columns.Add("SpeakerSignupPolicyID", typeof(byte));
                t.Columns.Add("IsSpeakerSignupDefault", typeof(bool));
            }
            return db;
        }

        public void Save()
        {
            Db.AcceptChanges();
            string sTemp = mPath + ".tmp";
            Db.WriteXml(sTemp, XmlWriteMode.IgnoreSchema);
            if (File.Exists(mPath)) File.Delete(mPath);
            File.Move(sTemp, mPath);
            if (mIdentity != null)
                File.WriteAllLines(IdentityPath, mIdentity.Select(x => x.Key + "=" + x.Value.ToString(System.Globalization.CultureInfo.InvariantCulture)).ToArray());
        }

        public DataTable Table(string name)
        {
            DataTable t = Db.Tables[name];
            if (t == null) throw Caller.Fault("The server has no list '" + name + "'.", true);
            return t;
        }

        /// <summary>Highest key handed out per table, so keys of deleted rows are not used again (<agency>.identity).</summary>
        private Dictionary<string, long> mIdentity;

        private string IdentityPath { get { return Path.ChangeExtension(mPath, ".identity"); } }

        /// <summary>
        /// Next free value of an auto-increment key (numbered from 1 up, or above floor, never reused). The
        /// accounts that callers add are numbered from 1000 up: the client protects IDs under 1000 as the
        /// system's own accounts (M2Common DBUtil.IsUserProtected), as the seeded ones are.
        /// </summary>
        public long NextId(DataTable table, DataColumn column, long floor = 0)
        {
            if (mIdentity == null)
            {
                mIdentity = new Dictionary<string, long>();
                if (File.Exists(IdentityPath))
                    foreach (string sLine in File.ReadAllLines(IdentityPath))
                    {
                        int i = sLine.IndexOf('=');
                        if (i > 0) mIdentity[sLine.Substring(0, i)] = long.Parse(sLine.Substring(i + 1), System.Globalization.CultureInfo.InvariantCulture);
                    }
            }
            long iMax;
            mIdentity.TryGetValue(table.TableName, out iMax);
            foreach (DataRow r in table.Rows)
            {
                if (r.RowState == DataRowState.Deleted || r[column] == DBNull.Value) continue;
                iMax = Math.Max(iMax, Convert.ToInt64(r[column]));
            }
            iMax = Math.Max(iMax, floor);
            mIdentity[table.TableName] = iMax + 1;
            return iMax + 1;
        }

        public DataRow AddRow(string table, Action<DataRow> fill)
        {
            DataTable t = Table(table);
            DataRow r = t.NewRow();
            DataColumn[] pk = t.PrimaryKey;
            if (pk.Length == 1 && pk[0].AutoIncrement) r[pk[0]] = Convert.ChangeType(NextId(t, pk[0]), pk[0].DataType);
            fill(r);
            FillRequired(r);
            t.Rows.Add(r);
            return r;
        }

        /// <summary>Gives columns that may not be null and have no value the empty value of their type; flags
        /// (Boolean columns) are never null in the server's data, so they start False.</summary>
        public static void FillRequired(DataRow r)
        {
            foreach (DataColumn c in r.Table.Columns)
            {
                if ((c.AllowDBNull && c.DataType != typeof(bool)) || r[c] != DBNull.Value) continue;
                if (c.DataType == typeof(string)) r[c] = "";
                else if (c.DataType == typeof(DateTime)) r[c] = DateTime.Now;
                else if (c.DataType == typeof(byte[])) r[c] = new byte[0];
                else r[c] = Activator.CreateInstance(c.DataType);
            }
        }

        /// <summary>Rows of a table that match every (column, value) pair given.</summary>
        public IEnumerable<DataRow> Rows(string table, params object[] columnValues)
        {
            DataTable t = Table(table);
            var filters = new List<KeyValuePair<DataColumn, object>>();
            for (int i = 0; i < columnValues.Length; i += 2)
            {
                DataColumn c = t.Columns[(string)columnValues[i]];
                filters.Add(new KeyValuePair<DataColumn, object>(c, ToColumnType(c, columnValues[i + 1])));
            }
            return t.Rows.Cast<DataRow>().Where(r => r.RowState != DataRowState.Deleted &&
                filters.All(f => SameValue(r[f.Key], f.Value))).ToList();
        }

        public static object ToColumnType(DataColumn c, object value)
        {
            if (value == null || value == DBNull.Value) return DBNull.Value;
            if (c.DataType == typeof(bool) && value is string) return bool.Parse((string)value);
            // a time is kept to the millisecond, as the database's datetime columns keep it (a file's write time, which the
            // client compares with FileUpdated, holds no finer part under Mono once set from it)
            if (value is DateTime) { DateTime d = (DateTime)value; return d.AddTicks(-(d.Ticks % TimeSpan.TicksPerMillisecond)); }
            return Convert.ChangeType(value, c.DataType, System.Globalization.CultureInfo.InvariantCulture);
        }

        public static bool SameValue(object a, object b)
        {
            if (a is string && b is string) return string.Equals((string)a, (string)b, StringComparison.OrdinalIgnoreCase);
            return Equals(a, b);
        }

        /// <summary>
        /// A user's password as the program's data holds it: its MD5 hash (M2Common HashMD5BinHex), as the
        /// boardroom server checks its members' logins against it; empty when there is none. The stored text
        /// never leaves the server.
        /// </summary>
        public static string PasswordHash(string password)
        {
            if (string.IsNullOrEmpty(password)) return "";
            return M2Common.Util.IsMD5BinHex(password) ? password : M2Common.Util.HashMD5BinHex(password);
        }

        /// <summary>Copies rows into a result set (Password values of user accounts go out as their hash).</summary>
        public static void CopyRows(DB_1_0 result, IEnumerable<DataRow> rows)
        {
            foreach (DataRow r in rows)
            {
                if (r.RowState == DataRowState.Deleted) continue;
                DataTable t = result.Tables[r.Table.TableName];
                DataRow n = t.NewRow();
                foreach (DataColumn c in r.Table.Columns) n[c.ColumnName] = r[c];
                if (t.TableName == "UserAccount") n["Password"] = PasswordHash(r["Password"] as string);
                DataColumn[] pk = t.PrimaryKey;
                if (pk.Length > 0 && t.Rows.Find(pk.Select(c => n[c]).ToArray()) != null) continue;
                t.Rows.Add(n);
            }
        }

        public static void CopyTable(DB_1_0 result, DataTable table)
        {
            CopyRows(result, table.Rows.Cast<DataRow>());
        }

        /// <summary>
        /// Copies the rows and, following the relations, the rows of the tables whose name starts
        /// with the table's own (Agenda: AgendaItem; Minutes: MinutesItem, MinutesItemVote...).
        /// </summary>
        public void CopyWithOwnChildren(DB_1_0 result, string rootName, IEnumerable<DataRow> rows)
        {
            var list = rows.ToList();
            CopyRows(result, list);
            if (list.Count == 0) return;
            DataTable t = list[0].Table;
            foreach (DataRelation rel in t.ChildRelations)
            {
                DataTable child = rel.ChildTable;
                if (child == t || !child.TableName.StartsWith(rootName, StringComparison.Ordinal)) continue;
                var kids = list.SelectMany(r => r.GetChildRows(rel)).Where(r => r.RowState != DataRowState.Deleted).Distinct().ToList();
                if (kids.Count > 0) CopyWithOwnChildren(result, rootName, kids);
            }
        }

        /// <summary>
        /// The rows of a table (with their own child rows) whose columns match the non-empty
        /// arguments named like columns; all rows when no argument applies.
        /// </summary>
        public DB_1_0 Get(string table, params object[] nameValues)
        {
            lock (Lock)
            {
                DataTable t = Table(table);
                var filters = new List<object>();
                for (int i = 0; i < nameValues.Length; i += 2)
                {
                    string sName = (string)nameValues[i];
                    object oValue = nameValues[i + 1];
                    if (!t.Columns.Contains(sName) || IsEmpty(oValue)) continue;
                    filters.Add(sName);
                    filters.Add(oValue);
                }
                var result = NewSet();
                CopyWithOwnChildren(result, table, Rows(table, filters.ToArray()));
                result.AcceptChanges();
                return result;
            }
        }

        public static bool IsEmpty(object value)
        {
            if (value == null || value == DBNull.Value) return true;
            if (value is string) return ((string)value).Length == 0;
            if (value is DateTime || value is bool) return true;
            try { return Convert.ToDecimal(value) == 0; } catch (Exception) { return false; }
        }

        /// <summary>Rows of a table whose key is in a comma-separated list of IDs.</summary>
        public DB_1_0 GetList(string table, string ids)
        {
            lock (Lock)
            {
                DataTable t = Table(table);
                DataColumn key = t.PrimaryKey[0];
                var wanted = new HashSet<string>((ids ?? "").Split(new[] { ',', ';', ' ' }, StringSplitOptions.RemoveEmptyEntries));
                var result = NewSet();
                CopyWithOwnChildren(result, table, t.Rows.Cast<DataRow>().Where(r => r.RowState != DataRowState.Deleted && wanted.Contains(Convert.ToString(r[key], System.Globalization.CultureInfo.InvariantCulture))));
                result.AcceptChanges();
                return result;
            }
        }

        /// <summary>
        /// Saves the added, changed and deleted rows of a client's DataSet. Added rows get keys of
        /// the server (and rows that point at them through the DataSet's relations follow); a changed
        /// row with no file (FileData columns) keeps the stored one. Returns the rows as saved, and the
        /// unchanged rows sent (such as the record the changes belong to) as stored.
        /// </summary>
        public DB_1_0 Update(DataSet ds, int userId)
        {
            var result = NewSet();
            if (ds == null) return result;
            lock (Lock)
            {
                // 1. keys for the added rows (tables whose key is numbered by the server, and rows
                //    of tables with a numeric key the client numbers that carry a negative one)
                foreach (DataTable t in ds.Tables)
                {
                    DataTable st = Db.Tables[t.TableName];
                    if (st == null || st.PrimaryKey.Length != 1 || !IsWholeNumber(st.PrimaryKey[0].DataType)) continue;
                    bool fServerKey = st.PrimaryKey[0].AutoIncrement;
                    string sKey = st.PrimaryKey[0].ColumnName;
                    if (!t.Columns.Contains(sKey)) continue;
                    foreach (DataRow r in t.Rows.Cast<DataRow>().Where(x => x.RowState == DataRowState.Added).ToList())
                    {
                        object oOld = r[sKey];
                        if (!fServerKey && (oOld == DBNull.Value || Convert.ToInt64(oOld) >= 0)) continue;
                        bool fTaken = oOld != DBNull.Value && st.Rows.Find(ToColumnType(st.PrimaryKey[0], oOld)) != null;
                        if (oOld != DBNull.Value && Convert.ToInt64(oOld) > 0 && !fTaken) continue;
                        long iNew = NextId(st, st.PrimaryKey[0], st.TableName == "UserAccount" ? 999 : 0);
                        bool fWasReadOnly = t.Columns[sKey].ReadOnly;
                        t.Columns[sKey].ReadOnly = false;
                        r[sKey] = Convert.ChangeType(iNew, t.Columns[sKey].DataType);
                        t.Columns[sKey].ReadOnly = fWasReadOnly;
                        if (oOld == DBNull.Value) continue;
                        foreach (DataRelation rel in ds.Relations)
                        {
                            if (rel.ParentTable != t || rel.ParentColumns.Length != 1 || rel.ParentColumns[0].ColumnName != sKey) continue;
                            DataColumn cc = rel.ChildColumns[0];
                            foreach (DataRow k in rel.ChildTable.Rows)
                            {
                                if (k.RowState == DataRowState.Deleted || k == r) continue;
                                if (k[cc] != DBNull.Value && Convert.ToInt64(k[cc]) == Convert.ToInt64(oOld))
                                    k[cc] = Convert.ChangeType(iNew, cc.DataType);
                            }
                        }
                    }
                }

                // 2. copy into the store
                DateTime dNow = DateTime.Now;
                foreach (DataTable t in ds.Tables)
                {
                    DataTable st = Db.Tables[t.TableName];
                    if (st == null) continue;
                    DataColumn[] pk = st.PrimaryKey;
                    var saved = new List<DataRow>();
                    foreach (DataRow r in t.Rows.Cast<DataRow>().ToList())
                    {
                        if (r.RowState == DataRowState.Detached) continue;
                        if (r.RowState == DataRowState.Unchanged)
                        {
                            // sent unchanged so the receiver knows which record the changes belong to: back as stored
                            DataRow stored = pk.Length == 0 ? null : st.Rows.Find(pk.Select(c => ToColumnType(c, r[c.ColumnName])).ToArray());
                            if (stored != null) saved.Add(stored);
                            continue;
                        }
                        if (r.RowState == DataRowState.Deleted)
                        {
                            if (pk.Length == 0) continue;
                            DataRow old = st.Rows.Find(pk.Select(c => ToColumnType(c, r[c.ColumnName, DataRowVersion.Original])).ToArray());
                            if (old != null) old.Delete();
                            continue;
                        }
                        // a changed row is found by its original key, which the change may have altered
                        DataRow target = pk.Length == 0 ? null : st.Rows.Find(pk.Select(c => ToColumnType(c, r[c.ColumnName, r.RowState == DataRowState.Modified ? DataRowVersion.Original : DataRowVersion.Current])).ToArray());
                        bool fNew = target == null;
                        if (fNew) target = st.NewRow();
                        foreach (DataColumn c in t.Columns)
                        {
                            DataColumn sc = st.Columns[c.ColumnName];
                            if (sc == null || (!fNew && sc.ReadOnly)) continue;
                            if (st.TableName == "UserAccount" && sc.ColumnName == "Password" && !fNew && (string.IsNullOrEmpty(r[c] as string) || (string)r[c] == PasswordHash(target[sc] as string))) continue;
                            // a saved record's file stays when the row brings none (the client sends its file only when it changed)
                            if (!fNew && r[c] == DBNull.Value && sc.DataType == typeof(byte[]) && sc.ColumnName.StartsWith("FileData", StringComparison.Ordinal)) continue;
                            target[sc] = r[c] == DBNull.Value ? DBNull.Value : ToColumnType(sc, r[c]);
                        }
                        if (st.Columns.Contains("Updated")) target["Updated"] = dNow;
                        if (st.Columns.Contains("UpdatedUserID") && userId > 0) target["UpdatedUserID"] = userId;
                        // a new row's Created is the server's; a client's copy of another record sends it empty (DBNull, or an empty date: FixData)
                        if (fNew && st.Columns.Contains("Created") && (target["Created"] == DBNull.Value || DateTime.MinValue.Equals(target["Created"]))) target["Created"] = dNow;
                        if (fNew && st.Columns.Contains("CreatedUserID") && userId > 0 && target["CreatedUserID"] == DBNull.Value) target["CreatedUserID"] = userId;
                        FillRequired(target);
                        if (fNew) st.Rows.Add(target);
                        saved.Add(target);
                    }
                    CopyRows(result, saved);
                }
                Save();
            }
            result.AcceptChanges();
            return result;
        }

        private static bool IsWholeNumber(Type t)
        {
            return t == typeof(byte) || t == typeof(short) || t == typeof(int) || t == typeof(long);
        }

        /// <summary>
        /// Deletes a row by key, with the rows that belong to it (child rows whose link column may
        /// not be empty).
        /// </summary>
        public void Delete(string table, object id)
        {
            lock (Lock)
            {
                DataTable t = Table(table);
                DataRow r = t.Rows.Find(ToColumnType(t.PrimaryKey[0], id));
                if (r == null) return;
                DeleteWithOwned(r, 0);
                Save();
            }
        }

        private static void DeleteWithOwned(DataRow r, int depth)
        {
            if (depth < 4)
            {
                foreach (DataRelation rel in r.Table.ChildRelations)
                {
                    if (rel.ChildTable == r.Table || rel.ChildColumns.Any(c => c.AllowDBNull)) continue;
                    foreach (DataRow k in r.GetChildRows(rel)) if (k.RowState != DataRowState.Deleted) DeleteWithOwned(k, depth + 1);
                }
            }
            if (r.RowState != DataRowState.Deleted) r.Delete();
        }

        /// <summary>Fills a lookup table (XID, XName[, Sort]) from the M2Common enum of the same name.</summary>
        public void FillLookup(string table, Type enumType)
        {
            DataTable t = Table(table);
            byte iSort = 0;
            foreach (FieldInfo f in enumType.GetFields(BindingFlags.Public | BindingFlags.Static))
            {
                object oValue = Convert.ChangeType(f.GetValue(null), Enum.GetUnderlyingType(enumType));
                DataColumn key = t.PrimaryKey[0];
                object oKey;
                try { oKey = Convert.ChangeType(oValue, key.DataType); } catch (OverflowException) { continue; }
                if (t.Rows.Find(oKey) != null) continue;
                var desc = f.GetCustomAttribute<DescriptionAttribute>();
                DataRow r = t.NewRow();
                r[key] = oKey;
                r[t.Columns[1]] = desc != null ? desc.Description : f.Name.Replace('_', ' ');
                if (t.Columns.Contains("Sort")) r["Sort"] = ++iSort;
                FillRequired(r);
                t.Rows.Add(r);
            }
        }
    }
}
