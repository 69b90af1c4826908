// Stand-in for the Accela Web SDK: the small local replacement of the Accela cloud that the handlers
// and the OAuth token endpoint work against.
//
// The store is one JSON file. Its path comes from the environment variable ACCELA_LOCAL_STORE, else
// the app setting "Accela.Local.Store", else "accela-local.json" beside the program. A missing file
// is an empty store. Its members:
//   "apps":      [{"id": "...", "secret": "..."}]                  apps allowed to ask for tokens
//   "users":     [{"username": "...", "password": "...", "agency": "..."}]
//   "tokenLifetimeSeconds": 86400                                   (optional; the default is a day)
//   "tokens":    issued tokens, written by the token endpoint
//   "records":   [{"id", "customId", "name", "openedDate", "status", "type", "addresses",
//                  "conditions": [{"id", "group": {"value"}, "status": {"value"}}], "customForms", ...}]
//   "documents": [{"id": 1, "recordId": "...", "fileName": "...", "uploadedDate": "...",
//                  "content": "<base64>" or "file": "<path, relative to the store's folder>"}]
// Fields the models lack are kept as they are when the file is written back.
//
// Tokens come from an OAuth password grant posted (form-encoded, as 007's TokenManager does) to the
// setting "Accela.WebSDK.OAuth.TokenExchangeUrl"; when that URL is on 127.0.0.1 or localhost, the
// first handler made in the process serves it there (unless another process already does). The store
// is looked up at each call, so a change of the setting takes effect at once.
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Security.Cryptography;
using System.Text;
using System.Threading;
using Accela.Web.SDK.Models;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace Accela.Web.SDK
{
    /// <summary>
    /// Answers the SDK handlers and the token endpoint from a JSON file on disk rather than from
    /// the Accela cloud. Current maps the store path now named by the environment or settings to
    /// one LocalPlatform per full path. Each Read or Update takes that platform's lock and reloads
    /// the whole file before running the action. Update then writes the file back through a .tmp
    /// file. LocalStore does the token, record and document work on the parsed file. TokenEndpoint
    /// listens on a loopback URL and turns each form post into an IssueToken call under Update.
    /// </summary>
    internal class LocalPlatform
    {
        internal const string StoreVariable = "ACCELA_LOCAL_STORE";
        internal const string StoreSetting = "Accela.Local.Store";
        internal const string TokenUrlKey = "Accela.WebSDK.OAuth.TokenExchangeUrl";

        private static readonly Dictionary<string, LocalPlatform> Platforms = new Dictionary<string, LocalPlatform>(StringComparer.OrdinalIgnoreCase);
        private static readonly Dictionary<string, TokenEndpoint> Endpoints = new Dictionary<string, TokenEndpoint>(StringComparer.OrdinalIgnoreCase);

        private readonly string mPath;
        private readonly object mLock = new object();

        private LocalPlatform(string path)
        {
            mPath = path;
        }

        /// <summary>Starts the token endpoint the configuration names (once a URL, in this process).</summary>
        internal static void Open(IConfigurationProvider config)
        {
            string tokenUrl = config == null ? null : config.GetValue(TokenUrlKey);
            Uri uri;
            if (string.IsNullOrWhiteSpace(tokenUrl) || !Uri.TryCreate(tokenUrl, UriKind.Absolute, out uri) || !uri.IsLoopback) return;
            lock (Endpoints)
            {
                if (!Endpoints.ContainsKey(uri.AbsoluteUri)) Endpoints.Add(uri.AbsoluteUri, TokenEndpoint.Start(uri));
            }
        }

        /// <summary>The platform of the store the settings name now.</summary>
        internal static LocalPlatform Current()
        {
            string path = Path.GetFullPath(StorePath());
            lock (Platforms)
            {
                LocalPlatform platform;
                if (!Platforms.TryGetValue(path, out platform))
                {
                    platform = new LocalPlatform(path);
                    Platforms.Add(path, platform);
                }
                return platform;
            }
        }

        private static string StorePath()
        {
            string path = Environment.GetEnvironmentVariable(StoreVariable);
            if (string.IsNullOrWhiteSpace(path)) path = ConfigurationManager.AppSettings[StoreSetting];
            if (string.IsNullOrWhiteSpace(path)) path = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "accela-local.json");
            return path;
        }

        internal T Read<T>(Func<LocalStore, T> action)
        {
            lock (mLock)
            {
                return action(Load());
            }
        }

        internal void Update(Action<LocalStore> action)
        {
            lock (mLock)
            {
                LocalStore store = Load();
                action(store);
                Save(store);
            }
        }

        /// <summary>Runs the action and writes the store back even when the action reports a refusal.</summary>
        internal T Update<T>(Func<LocalStore, T> action)
        {
            lock (mLock)
            {
                LocalStore store = Load();
                T result = action(store);
                Save(store);
                return result;
            }
        }

        private LocalStore Load()
        {
            JObject root = File.Exists(mPath) ? JObject.Parse(File.ReadAllText(mPath)) : new JObject();
            return new LocalStore(root, Path.GetDirectoryName(mPath));
        }

        private void Save(LocalStore store)
        {
            string dir = Path.GetDirectoryName(mPath);
            if (!string.IsNullOrEmpty(dir)) Directory.CreateDirectory(dir);
            string temp = mPath + ".tmp";
            File.WriteAllText(temp, store.Root.ToString(Formatting.Indented));
            if (File.Exists(mPath)) File.Delete(mPath);
            File.Move(temp, mPath);
        }
    }

    /// <summary>The store file's content and what the platform does with it.</summary>
    internal class LocalStore
    {
        private const int DefaultTokenLifetimeSeconds = 86400;
        private static readonly string[] RelatedLists = { "addresses", "conditions", "customForms", "contacts" };
        private static readonly JsonSerializer NoNulls = new JsonSerializer { NullValueHandling = NullValueHandling.Ignore };

        internal readonly JObject Root;
        private readonly string mFolder;

        internal LocalStore(JObject root, string folder)
        {
            Root = root;
            mFolder = folder;
        }

        private IEnumerable<JObject> List(string name)
        {
            JArray array = Root[name] as JArray;
            return array == null ? Enumerable.Empty<JObject>() : array.OfType<JObject>();
        }

        private JArray ListForWrite(string name)
        {
            JArray array = Root[name] as JArray;
            if (array == null)
            {
                array = new JArray();
                Root[name] = array;
            }
            return array;
        }

        private static string Text(JToken owner, string name)
        {
            JToken value = owner == null ? null : owner[name];
            return value == null || value.Type == JTokenType.Null ? null : value.ToString();
        }

        private static bool SameText(string a, string b)
        {
            return string.Equals(a, b, StringComparison.OrdinalIgnoreCase);
        }

        private static DateTime? ParseDate(string text)
        {
            DateTime result;
            if (!string.IsNullOrWhiteSpace(text) && DateTime.TryParse(text, CultureInfo.InvariantCulture, DateTimeStyles.AssumeUniversal | DateTimeStyles.AdjustToUniversal, out result))
                return result;
            return null;
        }

        #region Tokens

        /// <summary>An OAuth password grant: gives the HTTP status and the JSON answer.</summary>
        internal KeyValuePair<int, string> IssueToken(IDictionary<string, string> form, DateTime now)
        {
            string Field(string name) { string v; return form.TryGetValue(name, out v) ? v : null; }

            // Only the password grant is accepted here, and the answer carries no refresh_token.
            // The Accela token endpoint also serves other grants, such as refresh tokens, and
            // returns a refresh token with the access token.
            if (Field("grant_type") != "password")
                return Refusal(400, "unsupported_grant_type", "Only the password grant is served.");
            if (!List("apps").Any(a => Text(a, "id") == Field("client_id") && Text(a, "secret") == Field("client_secret")))
                return Refusal(401, "invalid_client", "Unknown app id or wrong app secret.");
            if (!List("users").Any(u => SameText(Text(u, "username"), Field("username")) && Text(u, "password") == Field("password") && SameText(Text(u, "agency"), Field("agency_name"))))
                return Refusal(400, "invalid_grant", "Wrong user name, password or agency.");

            int lifetime = Root.Value<int?>("tokenLifetimeSeconds") ?? DefaultTokenLifetimeSeconds;
            byte[] random = new byte[32];
            using (var rng = RandomNumberGenerator.Create()) rng.GetBytes(random);
            string token = Convert.ToBase64String(random).TrimEnd('=').Replace('+', '-').Replace('/', '_');

            JArray tokens = ListForWrite("tokens");
            foreach (JObject old in tokens.OfType<JObject>().Where(t => ParseDate(Text(t, "expires")) < now.AddDays(-1)).ToList())
                old.Remove();
            tokens.Add(new JObject
            {
                ["access_token"] = token,
                ["client_id"] = Field("client_id"),
                ["username"] = Field("username"),
                ["agency"] = Field("agency_name"),
                ["scope"] = Field("scope"),
                ["expires"] = now.AddSeconds(lifetime).ToString("o", CultureInfo.InvariantCulture)
            });
            var answer = new JObject
            {
                ["access_token"] = token,
                ["token_type"] = "bearer",
                ["expires_in"] = lifetime,
                ["scope"] = Field("scope")
            };
            return new KeyValuePair<int, string>(200, answer.ToString(Formatting.None));
        }

        private static KeyValuePair<int, string> Refusal(int status, string error, string description)
        {
            var answer = new JObject { ["error"] = error, ["error_description"] = description };
            return new KeyValuePair<int, string>(status, answer.ToString(Formatting.None));
        }

        internal void CheckToken(string accessToken, string appId, DateTime now)
        {
            if (string.IsNullOrWhiteSpace(accessToken))
                throw new Exception("Invalid token: no access token was given.");
            JObject entry = List("tokens").FirstOrDefault(t => Text(t, "access_token") == accessToken);
            if (entry == null)
                throw new Exception("Invalid token.");
            if (appId != null && Text(entry, "client_id") != appId)
                throw new Exception("Invalid token: it was issued to another app.");
            DateTime? expires = ParseDate(Text(entry, "expires"));
            if (expires == null || expires <= now)
                throw new Exception("The access token has expired.");
        }

        #endregion

        #region Records and documents

        private JObject FindRecord(string recordId)
        {
            JObject record = List("records").FirstOrDefault(r => SameText(Text(r, "id"), recordId));
            if (record == null)
                throw new Exception("The record " + recordId + " was not found.");
            return record;
        }

        internal List<Record> SearchRecords(RecordFilter filter, int offset, int limit, string fields)
        {
            IEnumerable<JObject> found = List("records");
            if (filter != null)
            {
                if (!string.IsNullOrEmpty(filter.customId))
                    found = found.Where(r => SameText(Text(r, "customId"), filter.customId));
                DateTime? from = ParseDate(filter.openedDate);
                DateTime? to = ParseDate(filter.endOpenedDate);
                if (from != null || to != null)
                {
                    found = found.Where(r =>
                    {
                        DateTime? opened = ParseDate(Text(r, "openedDate"));
                        return opened != null && (from == null || opened >= from) && (to == null || opened <= to);
                    });
                }
                string group = filter.condition == null || filter.condition.group == null ? null : filter.condition.group.value;
                if (group != null)
                {
                    found = found.Where(r => r["conditions"] is JArray && r["conditions"].OfType<JObject>().Any(c => SameText(Text(c["group"], "value"), group)));
                }
            }
            if (offset > 0) found = found.Skip(offset);
            if (limit > 0) found = found.Take(limit);

            string[] wanted = fields == null ? null : fields.Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries).Select(f => f.Trim()).ToArray();
            return found.Select(r =>
            {
                JObject copy = (JObject)r.DeepClone();
                if (wanted != null)
                {
                    foreach (string list in RelatedLists)
                    {
                        if (!wanted.Any(w => SameText(w, list) || SameText(w + "s", list) || SameText(w + "es", list)))
                            copy.Remove(list);
                    }
                }
                return copy.ToObject<Record>();
            }).ToList();
        }

        internal List<Document> GetRecordDocuments(string recordId)
        {
            FindRecord(recordId);
            return List("documents").Where(d => SameText(Text(d, "recordId"), recordId)).Select(d => d.ToObject<Document>()).ToList();
        }

        internal byte[] GetDocumentContent(string documentId)
        {
            JObject document = List("documents").FirstOrDefault(d => Text(d, "id") == documentId);
            if (document == null)
                throw new Exception("The document " + documentId + " was not found.");
            string content = Text(document, "content");
            if (content != null) return Convert.FromBase64String(content);
            string file = Text(document, "file");
            if (file != null) return File.ReadAllBytes(Path.Combine(mFolder ?? "", file));
            return new byte[0];
        }

        internal void UpdateRecordCondition(string recordId, Condition condition)
        {
            if (condition == null) throw new ArgumentNullException("condition");
            JObject record = FindRecord(recordId);
            JArray conditions = record["conditions"] as JArray;
            string group = condition.group == null ? null : condition.group.value;
            JObject stored = conditions == null ? null : conditions.OfType<JObject>().FirstOrDefault(c =>
                condition.id.HasValue ? Text(c, "id") == condition.id.Value.ToString(CultureInfo.InvariantCulture) : SameText(Text(c["group"], "value"), group));
            if (stored == null)
                throw new Exception("The condition was not found on the record " + recordId + ".");
            foreach (JProperty changed in JObject.FromObject(condition, NoNulls).Properties())
                stored[changed.Name] = changed.Value;
        }

        #endregion
    }

    /// <summary>The OAuth token endpoint, served on a loopback address by this process.</summary>
    internal class TokenEndpoint
    {
        private readonly HttpListener mListener;
        private readonly string mPath;

        private TokenEndpoint(HttpListener listener, string path)
        {
            mListener = listener;
            mPath = path;
        }

        /// <summary>Starts serving the URL; gives Nothing when the port is taken (another process serves it).</summary>
        internal static TokenEndpoint Start(Uri url)
        {
            var listener = new HttpListener();
            listener.Prefixes.Add(url.Scheme + "://" + url.Host + ":" + url.Port + "/");
            try
            {
                listener.Start();
            }
            catch (Exception)
            {
                listener.Close();
                return null;
            }
            var endpoint = new TokenEndpoint(listener, url.AbsolutePath.TrimEnd('/'));
            var thread = new Thread(endpoint.Serve) { IsBackground = true, Name = "Accela local token endpoint" };
            thread.Start();
            return endpoint;
        }

        private void Serve()
        {
            while (mListener.IsListening)
            {
                HttpListenerContext context;
                try
                {
                    context = mListener.GetContext();
                }
                catch (Exception)
                {
                    return;
                }
                try
                {
                    Answer(context);
                }
                catch (Exception ex)
                {
                    Write(context.Response, 500, new JObject { ["error"] = "server_error", ["error_description"] = ex.Message }.ToString(Formatting.None));
                }
            }
        }

        private void Answer(HttpListenerContext context)
        {
            HttpListenerRequest request = context.Request;
            if (request.HttpMethod != "POST" || request.Url.AbsolutePath.TrimEnd('/') != mPath)
            {
                Write(context.Response, 404, new JObject { ["error"] = "not_found" }.ToString(Formatting.None));
                return;
            }
            string body;
            using (var reader = new StreamReader(request.InputStream, Encoding.UTF8))
                body = reader.ReadToEnd();
            var form = new Dictionary<string, string>();
            foreach (string pair in body.Split('&'))
            {
                if (pair.Length == 0) continue;
                int eq = pair.IndexOf('=');
                string name = WebUtility.UrlDecode(eq < 0 ? pair : pair.Substring(0, eq));
                form[name] = eq < 0 ? "" : WebUtility.UrlDecode(pair.Substring(eq + 1));
            }
            KeyValuePair<int, string> answer = LocalPlatform.Current().Update(store => store.IssueToken(form, DateTime.UtcNow));
            Write(context.Response, answer.Key, answer.Value);
        }

        private static void Write(HttpListenerResponse response, int status, string json)
        {
            try
            {
                byte[] bytes = Encoding.UTF8.GetBytes(json);
                response.StatusCode = status;
                response.ContentType = "application/json";
                response.ContentLength64 = bytes.Length;
                response.OutputStream.Write(bytes, 0, bytes.Length);
            }
            finally
            {
                response.Close();
            }
        }
    }
}
