// Stand-in for the Accela Web SDK (Accela.Web.SDK: IRecord, IDocument, RecordHandler, DocumentHandler,
// ResultDataPaged): the calls 007 ConstructSDKIntegration makes, answered from the local store
// (LocalPlatform.cs) instead of the Accela cloud. Every call checks the access token it is given: an
// unknown token fails with "Invalid token", an expired one with "The access token has expired", the two
// messages 007's TokenManager.CheckTokenInvalidated renews on.
using System;
using System.Collections.Generic;
using System.IO;
using Accela.Web.SDK.Models;

namespace Accela.Web.SDK
{
    public class ResultDataPaged<T>
    {
        public List<T> Data { get; set; }
    }

    public interface IRecord
    {
        /// <summary>Records matching the filter, from offset (-1: the first) up to limit records (-1: all).
        /// fields names the related lists to include (e.g. "address,customForms,contacts,conditions");
        /// Nothing includes all of them.</summary>
        ResultDataPaged<Record> SearchRecords(string accessToken, RecordFilter filter, string expand, int offset, int limit, string sort, string direction, string fields);
        List<Document> GetRecordDocuments(string recordId, string accessToken, string fields);
        void UpdateRecordCondition(string recordId, Condition condition, string accessToken);
    }

    public interface IDocument
    {
        Stream DownloadDocument(string documentId, string accessToken, string fileName, string fields);
    }

    /// <summary>What both handlers share: the app they act for and the local platform they talk to.</summary>
    internal class HandlerContext
    {
        private readonly string mAppId;

        internal HandlerContext(string appId, IConfigurationProvider configurationProvider)
        {
            mAppId = appId;
            LocalPlatform.Open(configurationProvider);
        }

        internal LocalPlatform Platform { get { return LocalPlatform.Current(); } }

        internal void CheckToken(LocalStore store, string accessToken)
        {
            store.CheckToken(accessToken, mAppId, DateTime.UtcNow);
        }
    }

    public class RecordHandler : IRecord
    {
        private readonly HandlerContext mContext;
        private LocalPlatform Platform { get { return mContext.Platform; } }

        public RecordHandler(string appId, string appSecret, ApplicationType applicationType, string agency, IConfigurationProvider configurationProvider)
        {
            mContext = new HandlerContext(appId, configurationProvider);
        }

        private void CheckToken(LocalStore store, string accessToken) { mContext.CheckToken(store, accessToken); }

        public ResultDataPaged<Record> SearchRecords(string accessToken, RecordFilter filter, string expand, int offset, int limit, string sort, string direction, string fields)
        {
            return Platform.Read(store =>
            {
                CheckToken(store, accessToken);
                return new ResultDataPaged<Record> { Data = store.SearchRecords(filter, offset, limit, fields) };
            });
        }

        public List<Document> GetRecordDocuments(string recordId, string accessToken, string fields)
        {
            return Platform.Read(store =>
            {
                CheckToken(store, accessToken);
                return store.GetRecordDocuments(recordId);
            });
        }

        public void UpdateRecordCondition(string recordId, Condition condition, string accessToken)
        {
            Platform.Update(store =>
            {
                CheckToken(store, accessToken);
                store.UpdateRecordCondition(recordId, condition);
            });
        }
    }

    public class DocumentHandler : IDocument
    {
        private readonly HandlerContext mContext;
        private LocalPlatform Platform { get { return mContext.Platform; } }

        public DocumentHandler(string appId, string appSecret, ApplicationType applicationType, string agency, IConfigurationProvider configurationProvider)
        {
            mContext = new HandlerContext(appId, configurationProvider);
        }

        private void CheckToken(LocalStore store, string accessToken) { mContext.CheckToken(store, accessToken); }

        public Stream DownloadDocument(string documentId, string accessToken, string fileName, string fields)
        {
            return Platform.Read(store =>
            {
                CheckToken(store, accessToken);
                return (Stream)new MemoryStream(store.GetDocumentContent(documentId), false);
            });
        }
    }
}
