// Stand-in for the MinuteTraq server: the operations of MinuteTraqService/Data_1_0.asmx that follow
// one pattern (XGet reads table X by the arguments named like its columns, X_FromIDList by a list of
// keys, XUpdate saves the DataSet, XDelete removes a row with the rows it owns), and those the
// stand-in refuses with a SOAP fault. Names, parameters and results are those of the client's proxy
// (017 MinuteTraqService.Data_1_0).
using System;
using System.Data;
using System.Linq;
using System.Web.Services;
using System.Web.Services.Description;
using System.Web.Services.Protocols;
using System.Xml;
using System.Xml.Serialization;
using M2Common;

namespace MinuteTraqServer
{
    public partial class Data_1_0
    {
        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/AccessLogGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 AccessLogGet(int RecordTypeID, long ID)
        {
            return Begin().Store.Get("AccessLog", "RecordTypeID", RecordTypeID, "ID", ID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/AgencyFind", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 AgencyFind(string Search)
        {
            throw NotSupported("AgencyFind");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/AgencyGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 AgencyGet(int AgencyID, string AgencyName)
        {
            return Begin().Store.Get("Agency", "AgencyID", AgencyID, "AgencyName", AgencyName);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/AgencySettingGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 AgencySettingGet()
        {
            return Begin().Store.Get("AgencySetting");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/AgencySettingUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 AgencySettingUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/AgencySettingUpdateUnrestricted", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 AgencySettingUpdateUnrestricted(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/AgendaDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void AgendaDelete(long AgendaID)
        {
            Remove("Agenda", AgendaID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/AgendaGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 AgendaGet(int AgendaID, int MeetingID, DateTime GetFileDataIfNewerThan, DateTime GetPublicFileDataIfNewerThan)
        {
            Caller s = Begin();
            DB_1_0 result = s.Store.Get("Agenda", "AgendaID", AgendaID, "MeetingID", MeetingID, "GetFileDataIfNewerThan", GetFileDataIfNewerThan, "GetPublicFileDataIfNewerThan", GetPublicFileDataIfNewerThan);
            AddAgendaData(s, result);
            return result;
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/AgendaGet_FromIDList", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 AgendaGet_FromIDList(string AgendaIDs)
        {
            return Begin().Store.GetList("Agenda", AgendaIDs);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/AgendaImport", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 AgendaImport([XmlElement(DataType = "base64Binary")] byte[] aWordDoc, long MeetingID, bool SaveImmediately, ImportingHint[] ImportingHints)
        {
            return Import("Agenda", aWordDoc, MeetingID, SaveImmediately);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/AgendaPublish", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 AgendaPublish(int AgendaID, DateTime FinalizeDate, DateTime PublishDate, byte WebUploadVersions, int DistributionListID_Full, int DistributionListID_Public, int DistributionListID_Board, int DistributionListID_Staff, string DistributionMessage, bool AttachDocuments)
        {
            return Publish("Agenda", AgendaID, FinalizeDate, PublishDate, WebUploadVersions, DistributionListID_Full, DistributionListID_Public, DistributionListID_Board, DistributionListID_Staff);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/AgendaUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 AgendaUpdate(DB_1_0 ds)
        {
            return SaveWithSpeakers(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/AgendaUpdateRequestGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 AgendaUpdateRequestGet(int AgendaID, int CreatedUserID)
        {
            return Begin().Store.Get("AgendaUpdateRequest", "AgendaID", AgendaID, "CreatedUserID", CreatedUserID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/AgendaUpdateRequestUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 AgendaUpdateRequestUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/AttachmentDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void AttachmentDelete(long AttachmentID)
        {
            Caller s = Begin();
            lock (s.Store.Lock)
            {
                // the deletion stands in the log of a file out of Draft, as the file window shows it (020 frmResolution.DeleteSelectedAttachment)
                DataRow a = s.Store.Db.Attachment.Rows.Find(AttachmentID);
                DataRow file = a == null || a["ResolutionID"] == DBNull.Value ? null : s.Store.Db.Resolution.Rows.Find(a["ResolutionID"]);
                if (file != null && Convert.ToInt32(file["ResolutionStatusID"]) != (int)ResolutionStatus.Draft)
                    s.Store.AddRow("ResLog", r => { r["ResolutionID"] = file["ResolutionID"]; r["Created"] = DateTime.Now; r["UserID"] = s.UserID; r["Comment"] = "Attachment deleted: " + a["Title"]; });
                s.Store.Delete("Attachment", AttachmentID);
            }
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/AttachmentGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 AttachmentGet(long AttachmentID, DateTime GetFileDataIfNewerThan)
        {
            Caller s = Begin();
            DB_1_0 result = s.Store.Get("Attachment", "AttachmentID", AttachmentID, "GetFileDataIfNewerThan", GetFileDataIfNewerThan);
            lock (s.Store.Lock)
            {
                // the attachment's history (its comments and log), which the attachment window shows
                Store.CopyRows(result, Live(s.Store.Db.ResLog).Where(r => r["AttachmentID"] != DBNull.Value && Convert.ToInt64(r["AttachmentID"]) == AttachmentID));
            }
            result.AcceptChanges();
            return result;
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/AttachmentGet_FromIDList", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 AttachmentGet_FromIDList(string AttachmentIDs)
        {
            return Begin().Store.GetList("Attachment", AttachmentIDs);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/AttachmentUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 AttachmentUpdate(DB_1_0 ds)
        {
            // the attachments and their own rows (reviews, log lines); the rest a caller sends along (the Minutes Maker
            // sends its whole data, unsaved items too) is not the attachment update's to store
            if (ds != null) foreach (DataTable t in ds.Tables) if (t.TableName != "Attachment" && t.TableName != "AttachmentReview" && t.TableName != "ResLog") t.Clear();
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/AutoLoginCredentialsGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 AutoLoginCredentialsGet()
        {
            throw NotSupported("AutoLoginCredentialsGet");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/AutoLoginCredentialsUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 AutoLoginCredentialsUpdate(DB_1_0 ds)
        {
            throw NotSupported("AutoLoginCredentialsUpdate");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/BigFileDownload", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 BigFileDownload(DB_1_0 ds, long Offset, long Length)
        {
            throw NotSupported("BigFileDownload");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/BudgetSourceDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void BudgetSourceDelete(int BudgetSourceID)
        {
            Remove("BudgetSource", BudgetSourceID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/BudgetSourceGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 BudgetSourceGet(int BudgetSourceID)
        {
            return Begin().Store.Get("BudgetSource", "BudgetSourceID", BudgetSourceID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/BudgetSourceUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 BudgetSourceUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/CategoryWorkItemDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void CategoryWorkItemDelete(int CategoryWorkItemID)
        {
            Remove("CategoryWorkItem", CategoryWorkItemID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/CategoryWorkItemGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 CategoryWorkItemGet(int CategoryWorkItemID)
        {
            return Begin().Store.Get("CategoryWorkItem", "CategoryWorkItemID", CategoryWorkItemID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/CategoryWorkItemUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 CategoryWorkItemUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/CommunicationDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void CommunicationDelete(int CommunicationID)
        {
            Remove("Communication", CommunicationID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/CommunicationGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 CommunicationGet(int CommunicationID, DateTime GetFileDataIfNewerThan)
        {
            return Begin().Store.Get("Communication", "CommunicationID", CommunicationID, "GetFileDataIfNewerThan", GetFileDataIfNewerThan);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/CommunicationGet_FromIDList", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 CommunicationGet_FromIDList(string CommunicationIDs)
        {
            return Begin().Store.GetList("Communication", CommunicationIDs);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/CommunicationTypeDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void CommunicationTypeDelete(int CommunicationTypeID)
        {
            Remove("CommunicationType", CommunicationTypeID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/CommunicationTypeGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 CommunicationTypeGet(int CommunicationTypeID)
        {
            return Begin().Store.Get("CommunicationType", "CommunicationTypeID", CommunicationTypeID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/CommunicationTypeUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 CommunicationTypeUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/CommunicationUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 CommunicationUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ContentFileDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void ContentFileDelete(int ContentFileID)
        {
            Remove("ContentFile", ContentFileID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ContentFileGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ContentFileGet(int ContentFileID, DateTime GetFileDataIfNewerThan)
        {
            return Begin().Store.Get("ContentFile", "ContentFileID", ContentFileID, "GetFileDataIfNewerThan", GetFileDataIfNewerThan);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ContentFileUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ContentFileUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/DashboardGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 DashboardGet(DateTime oStartDate, bool fIncludeSkippedSteps)
        {
            return Dashboard(oStartDate, fIncludeSkippedSteps);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/DepartmentDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void DepartmentDelete(int DepartmentID)
        {
            Remove("Department", DepartmentID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/DepartmentGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 DepartmentGet(int DepartmentID)
        {
            return Begin().Store.Get("Department", "DepartmentID", DepartmentID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/DepartmentUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 DepartmentUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/DistributionListDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void DistributionListDelete(int DistributionListID)
        {
            Remove("DistributionList", DistributionListID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/DistributionListGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 DistributionListGet(int DistributionListID)
        {
            return Begin().Store.Get("DistributionList", "DistributionListID", DistributionListID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/DistributionListUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 DistributionListUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/DocRevisionGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 DocRevisionGet(long DocRevisionID)
        {
            return Begin().Store.Get("DocRevision", "DocRevisionID", DocRevisionID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/DocumentDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void DocumentDelete(int DocumentID)
        {
            Remove("Document", DocumentID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/DocumentGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 DocumentGet(int DocumentID, DateTime GetFileDataIfNewerThan)
        {
            return Begin().Store.Get("Document", "DocumentID", DocumentID, "GetFileDataIfNewerThan", GetFileDataIfNewerThan);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/DocumentTypeDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void DocumentTypeDelete(int DocumentTypeID)
        {
            Remove("DocumentType", DocumentTypeID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/DocumentTypeGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 DocumentTypeGet(int DocumentTypeID)
        {
            return Begin().Store.Get("DocumentType", "DocumentTypeID", DocumentTypeID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/DocumentTypeUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 DocumentTypeUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/DocumentUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 DocumentUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/FunctionalCategoryDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void FunctionalCategoryDelete(long FunctionalCategoryID)
        {
            Remove("FunctionalCategory", FunctionalCategoryID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/FunctionalCategoryGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 FunctionalCategoryGet(int FunctionalCategoryID)
        {
            return Begin().Store.Get("FunctionalCategory", "FunctionalCategoryID", FunctionalCategoryID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/FunctionalCategoryUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 FunctionalCategoryUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/GetFullTextNoiseList", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public string GetFullTextNoiseList()
        {
            throw NotSupported("GetFullTextNoiseList");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/LegalNoticeDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void LegalNoticeDelete(int LegalNoticeID)
        {
            Remove("LegalNotice", LegalNoticeID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/LegalNoticeGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 LegalNoticeGet(int LegalNoticeID, DateTime GetFileDataIfNewerThan)
        {
            return Begin().Store.Get("LegalNotice", "LegalNoticeID", LegalNoticeID, "GetFileDataIfNewerThan", GetFileDataIfNewerThan);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/LegalNoticeGet_FromIDList", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 LegalNoticeGet_FromIDList(string LegalNoticeIDs)
        {
            return Begin().Store.GetList("LegalNotice", LegalNoticeIDs);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/LegalNoticeTypeDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void LegalNoticeTypeDelete(int LegalNoticeTypeID)
        {
            Remove("LegalNoticeType", LegalNoticeTypeID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/LegalNoticeTypeGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 LegalNoticeTypeGet(int LegalNoticeTypeID)
        {
            return Begin().Store.Get("LegalNoticeType", "LegalNoticeTypeID", LegalNoticeTypeID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/LegalNoticeTypeUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 LegalNoticeTypeUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/LegalNoticeUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 LegalNoticeUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/LegiFileTypeDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void LegiFileTypeDelete(int LegiFileTypeID)
        {
            Remove("LegiFileType", LegiFileTypeID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/LegiFileTypeGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 LegiFileTypeGet(int LegiFileTypeID)
        {
            return Begin().Store.Get("LegiFileType", "LegiFileTypeID", LegiFileTypeID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/LegiFileTypeUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 LegiFileTypeUpdate(DB_1_0 ds, bool ReformatDocuments)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/LetterDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void LetterDelete(long LetterID)
        {
            Remove("Letter", LetterID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/LetterUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 LetterUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ListGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ListGet(string ListString)
        {
            throw NotSupported("ListGet");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void MediaDelete(int MediaID)
        {
            Remove("Media", MediaID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEncoderDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void MediaEncoderDelete(int MediaEncoderID)
        {
            Remove("MediaEncoder", MediaEncoderID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEncoderGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MediaEncoderGet(int MediaEncoderID, DateTime HistoryLimit)
        {
            return Begin().Store.Get("MediaEncoder", "MediaEncoderID", MediaEncoderID, "HistoryLimit", HistoryLimit);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEncoderGetLatestErrors", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DataTable MediaEncoderGetLatestErrors(int MediaEncoderID, int iNumErrors)
        {
            throw NotSupported("MediaEncoderGetLatestErrors");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEncoderGetStatus", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public int MediaEncoderGetStatus(int MediaEncoderID)
        {
            throw NotSupported("MediaEncoderGetStatus");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEncoderGetStatusExtended", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public string MediaEncoderGetStatusExtended(int MediaEncoderID)
        {
            throw NotSupported("MediaEncoderGetStatusExtended");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEncoderStartupData", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MediaEncoderStartupData()
        {
            throw NotSupported("MediaEncoderStartupData");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEncoderUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MediaEncoderUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEncoderUpdateRemoteCommand", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void MediaEncoderUpdateRemoteCommand(int MediaEncoderID, string sNewRemoteCommand)
        {
            throw NotSupported("MediaEncoderUpdateRemoteCommand");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEncoderUpdateStatusAndGetCommand", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public string MediaEncoderUpdateStatusAndGetCommand(int MediaEncoderID, string sNewStatus)
        {
            throw NotSupported("MediaEncoderUpdateStatusAndGetCommand");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEventDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void MediaEventDelete(int MediaEventID)
        {
            Remove("MediaEvent", MediaEventID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEventGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MediaEventGet(int MediaEventID)
        {
            return Begin().Store.Get("MediaEvent", "MediaEventID", MediaEventID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEventTypeDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void MediaEventTypeDelete(int MediaEventTypeID)
        {
            Remove("MediaEventType", MediaEventTypeID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEventTypeGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MediaEventTypeGet(int MediaEventTypeID)
        {
            return Begin().Store.Get("MediaEventType", "MediaEventTypeID", MediaEventTypeID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEventTypeUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MediaEventTypeUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEventUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MediaEventUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaGetStatusList", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DataTable MediaGetStatusList(int iEncoderID)
        {
            throw NotSupported("MediaGetStatusList");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaRoutingGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MediaRoutingGet()
        {
            return Begin().Store.Get("MediaRouting");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaRoutingUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MediaRoutingUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MediaUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaVaultStartupData", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MediaVaultStartupData()
        {
            throw NotSupported("MediaVaultStartupData");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MediaVaultUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MediaVaultUpdate(DB_1_0 ds)
        {
            throw NotSupported("MediaVaultUpdate");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MeetingDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void MeetingDelete(int MeetingID)
        {
            Remove("Meeting", MeetingID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MeetingLocationDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void MeetingLocationDelete(int MeetingLocationID)
        {
            Remove("MeetingLocation", MeetingLocationID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MeetingLocationGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MeetingLocationGet(int MeetingLocationID)
        {
            return Begin().Store.Get("MeetingLocation", "MeetingLocationID", MeetingLocationID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MeetingLocationUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MeetingLocationUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MeetingTypeDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void MeetingTypeDelete(int MeetingTypeID)
        {
            Remove("MeetingType", MeetingTypeID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MeetingTypeGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MeetingTypeGet(int MeetingTypeID)
        {
            return Begin().Store.Get("MeetingType", "MeetingTypeID", MeetingTypeID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MeetingTypeUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MeetingTypeUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MeetingUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MeetingUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MiniPacketGet_FromIDList", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MiniPacketGet_FromIDList(string ResolutionIDs, bool fIncludeAttachment)
        {
            // the listed files with their documents and, if asked, their attachments with theirs (017 caches both)
            Caller s = Begin();
            DB_1_0 result = s.Store.GetList("Resolution", ResolutionIDs);
            var ids = new System.Collections.Generic.HashSet<long>(result.Resolution.Select(r => r.ResolutionID));
            if (fIncludeAttachment)
                lock (s.Store.Lock) Store.CopyRows(result, Live(s.Store.Db.Attachment).Where(r => r["ResolutionID"] != DBNull.Value && ids.Contains(Convert.ToInt64(r["ResolutionID"]))));
            result.AcceptChanges();
            return result;
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void MinutesDelete(long MinutesID)
        {
            Remove("Minutes", MinutesID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MinutesGet(int MinutesID, int MeetingID, DateTime GetFileDataIfNewerThan, DateTime GetPublicFileDataIfNewerThan)
        {
            Caller s = Begin();
            DB_1_0 result = s.Store.Get("Minutes", "MinutesID", MinutesID, "MeetingID", MeetingID, "GetFileDataIfNewerThan", GetFileDataIfNewerThan, "GetPublicFileDataIfNewerThan", GetPublicFileDataIfNewerThan);
            AddMinutesData(s, result);
            return result;
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesGetItemHistory", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MinutesGetItemHistory(int iType, long ID)
        {
            // the record's items in any minutes (019 DBUtil.GetMeetingHistory: a hearing's, a file's, accepted minutes'),
            // with their minutes (without their documents) and meetings, which the history shows
            string column = iType == (int)MinutesItemType.PublicHearing ? "PublicHearingID" : iType == (int)MinutesItemType.Resolution ? "ResolutionID" : iType == (int)MinutesItemType.MinutesAcceptance ? "AcceptMinutesID" : null;
            Caller s = Begin();
            var result = Store.NewSet();
            lock (s.Store.Lock)
            {
                DB_1_0 db = s.Store.Db;
                var items = Live(db.MinutesItem).Where(r => column != null && ToInt(r["MinutesItemTypeID"]) == iType && r[column] != DBNull.Value && Convert.ToInt64(r[column]) == ID).ToList();
                var minutes = items.Select(r => db.Minutes.Rows.Find(r["MinutesID"])).Where(m => m != null).ToList();
                Store.CopyRows(result, items);
                CopyWithoutFiles(result, minutes);
                Store.CopyRows(result, minutes.Select(r => db.Meeting.Rows.Find(r["MeetingID"])).Where(m => m != null));
            }
            result.AcceptChanges();
            return result;
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesGetMediaPositions", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DataSet MinutesGetMediaPositions(int MinutesID)
        {
            throw NotSupported("MinutesGetMediaPositions");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesGet_FromIDList", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MinutesGet_FromIDList(string MinutesIDs)
        {
            return Begin().Store.GetList("Minutes", MinutesIDs);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesImport", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MinutesImport([XmlElement(DataType = "base64Binary")] byte[] aWordDoc, long MeetingID, bool SaveImmediately, ImportingHint[] ImportingHints)
        {
            return Import("Minutes", aWordDoc, MeetingID, SaveImmediately);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesItemFind", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MinutesItemFind(string Text, bool SearchFullText, DateTime DateFrom, DateTime DateTo, bool VideoOnly)
        {
            throw NotSupported("MinutesItemFind");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesPublish", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MinutesPublish(int MinutesID, DateTime FinalizeDate, DateTime PublishDate, byte WebUploadVersions, int DistributionListID_Full, int DistributionListID_Public, int DistributionListID_Board, int DistributionListID_Staff, string DistributionMessage, bool AttachDocuments)
        {
            return Publish("Minutes", MinutesID, FinalizeDate, PublishDate, WebUploadVersions, DistributionListID_Full, DistributionListID_Public, DistributionListID_Board, DistributionListID_Staff);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 MinutesUpdate(DB_1_0 ds)
        {
            return SaveWithSpeakers(ds);
        }

        /// <summary>
        /// An agenda's or minutes' save, with the speakers of its Speakers page, which the save sends as the BlobStorage row
        /// "SpeakerSignupInfo" (020 SpeakerSignupHandler.BeforeSave, 021 LegacyStorageHelper: 022's SpeakerSignupOutlineView list
        /// as JSON) and GET /api/Meeting/{id}/Speakers gives back. Speakers' items that name an agenda or minutes item the save adds
        /// (by the program's key) name it by the key the save gave it, and the outline items that name a speaker added with them
        /// (a speaker filled into a speakers' section) name it by its new key.
        /// </summary>
        private DB_1_0 SaveWithSpeakers(DB_1_0 ds)
        {
            DataTable blob = ds == null ? null : ds.Tables["BlobStorage"];
            DataRow info = blob == null ? null : blob.Rows.Cast<DataRow>().FirstOrDefault(r => r.RowState != DataRowState.Deleted && (r["Key"] as string) == "SpeakerSignupInfo");
            if (info == null) return Save(ds);
            string[] outline = { "AgendaItem", "MinutesItem" };
            var added = outline.ToDictionary(t => t, t => ds.Tables[t].Rows.Cast<DataRow>().Where(r => r.RowState == DataRowState.Added).ToDictionary(r => Convert.ToInt64(r[t + "ID"])));
            Caller s = Begin();
            lock (s.Store.Lock)
            {
                DB_1_0 result = Save(ds);
                var speakers = ApiHandler.StoreSpeakers(s, Newtonsoft.Json.Linq.JArray.Parse((string)info["Data"]), (t, id) => added[t].ContainsKey(id) ? Convert.ToInt64(added[t][id][t + "ID"]) : id);
                foreach (var p in speakers.Where(p => p.Key < 0))
                    foreach (string t in outline)
                        foreach (DataRow i in result.Tables[t].Rows.Cast<DataRow>().Where(i => Equals(i["SpeakerSignupID"], (int)p.Key)))
                            i["SpeakerSignupID"] = s.Store.Db.Tables[t].Rows.Find(i[t + "ID"])["SpeakerSignupID"] = p.Value["SpeakerSignupID"];
                s.Store.Save();
                result.AcceptChanges();
                return result;
            }
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesWebUpload", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void MinutesWebUpload(int MinutesID, int MeetingID, string Recipients)
        {
            throw NotSupported("MinutesWebUpload");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/OrgGroupTypeDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void OrgGroupTypeDelete(int OrgGroupTypeID)
        {
            Remove("OrgGroupType", OrgGroupTypeID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/OrgGroupTypeGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 OrgGroupTypeGet(int OrgGroupTypeID)
        {
            return Begin().Store.Get("OrgGroupType", "OrgGroupTypeID", OrgGroupTypeID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/OrgGroupTypeUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 OrgGroupTypeUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ProjectDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void ProjectDelete(int ProjectID)
        {
            Remove("Project", ProjectID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ProjectGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ProjectGet(int ProjectID)
        {
            return Begin().Store.Get("Project", "ProjectID", ProjectID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ProjectUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ProjectUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/PublicHearingDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void PublicHearingDelete(int PublicHearingID)
        {
            Remove("PublicHearing", PublicHearingID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/PublicHearingUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 PublicHearingUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/RecipientDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void RecipientDelete(int RecipientID)
        {
            Remove("Recipient", RecipientID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/RecipientExportToFile", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 RecipientExportToFile(DB_1_0 ds)
        {
            throw NotSupported("RecipientExportToFile");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/RecipientGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 RecipientGet(int RecipientID)
        {
            return Begin().Store.Get("Recipient", "RecipientID", RecipientID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/RecipientImportFromFile", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 RecipientImportFromFile(DB_1_0 ds)
        {
            throw NotSupported("RecipientImportFromFile");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/RecipientMerge", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void RecipientMerge(int RecipientID, string RecipientName)
        {
            throw NotSupported("RecipientMerge");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/RecipientUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 RecipientUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionCategoryDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void ResolutionCategoryDelete(long ResolutionCategoryID)
        {
            Remove("ResolutionCategory", ResolutionCategoryID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionCategoryGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ResolutionCategoryGet(int ResolutionCategoryID)
        {
            return Begin().Store.Get("ResolutionCategory", "ResolutionCategoryID", ResolutionCategoryID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionCategoryUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ResolutionCategoryUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionCheck", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DataSet ResolutionCheck(long ResolutionID)
        {
            throw NotSupported("ResolutionCheck");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void ResolutionDelete(long ResolutionID)
        {
            Remove("Resolution", ResolutionID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionGetHistory", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ResolutionGetHistory(long ResolutionID)
        {
            return Begin().Store.Get("ResLog", "ResolutionID", ResolutionID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionGetIDandNameCSV", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public string ResolutionGetIDandNameCSV(string sSearchPrefix)
        {
            throw NotSupported("ResolutionGetIDandNameCSV");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionGetLinkHistory", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ResolutionGetLinkHistory(long ResolutionID)
        {
            return Begin().Store.Get("ResLink", "ResolutionID", ResolutionID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionGetMeetingHistory", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ResolutionGetMeetingHistory(long ResolutionID)
        {
            throw NotSupported("ResolutionGetMeetingHistory");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionGetResolutionNums", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DataSet ResolutionGetResolutionNums(int Year)
        {
            throw NotSupported("ResolutionGetResolutionNums");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionGetResolutionNumsFromRange", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DataSet ResolutionGetResolutionNumsFromRange(long iStartNum, long iLastNum)
        {
            throw NotSupported("ResolutionGetResolutionNumsFromRange");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionGet_FromIDList", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ResolutionGet_FromIDList(string ResolutionIDs)
        {
            return Begin().Store.GetList("Resolution", ResolutionIDs);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionSaveReasonDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void ResolutionSaveReasonDelete(int ResolutionSaveReasonID)
        {
            Remove("ResolutionSaveReason", ResolutionSaveReasonID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionSaveReasonGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ResolutionSaveReasonGet(int ResolutionSaveReasonID)
        {
            return Begin().Store.Get("ResolutionSaveReason", "ResolutionSaveReasonID", ResolutionSaveReasonID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionSaveReasonUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ResolutionSaveReasonUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 ResolutionUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/SavedViewDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void SavedViewDelete(int SavedViewID)
        {
            Remove("SavedView", SavedViewID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/SavedViewGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 SavedViewGet(int SavedViewID)
        {
            return Begin().Store.Get("SavedView", "SavedViewID", SavedViewID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/SavedViewUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 SavedViewUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/SnapshotGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 SnapshotGet(long SnapshotID, int AgendaID, int MinutesID, DateTime GetFileDataIfNewerThan, string AttachmentIDCSV, string CommunicationIDCSV)
        {
            return Begin().Store.Get("Snapshot", "SnapshotID", SnapshotID, "AgendaID", AgendaID, "MinutesID", MinutesID, "GetFileDataIfNewerThan", GetFileDataIfNewerThan, "AttachmentIDCSV", AttachmentIDCSV, "CommunicationIDCSV", CommunicationIDCSV);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/SpeakerSignupGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 SpeakerSignupGet(int MeetingID)
        {
            return Begin().Store.Get("SpeakerSignup", "MeetingID", MeetingID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/SpeakerSignupUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 SpeakerSignupUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/TagDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void TagDelete(long TagID)
        {
            Remove("Tag", TagID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/TagGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 TagGet(int TagID)
        {
            return Begin().Store.Get("Tag", "TagID", TagID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/TagUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 TagUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/TaidenConfigDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void TaidenConfigDelete(int TaidenConfigID)
        {
            Remove("TaidenConfig", TaidenConfigID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/TaidenConfigGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 TaidenConfigGet(int TaidenConfigID)
        {
            return Begin().Store.Get("TaidenConfig", "TaidenConfigID", TaidenConfigID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/TaidenConfigUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 TaidenConfigUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/TaskDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void TaskDelete(int TaskID)
        {
            Remove("Task", TaskID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/TaskGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 TaskGet(int TaskID, DateTime GetFileDataIfNewerThan)
        {
            return Begin().Store.Get("Task", "TaskID", TaskID, "GetFileDataIfNewerThan", GetFileDataIfNewerThan);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/TaskUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 TaskUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/TemplateDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void TemplateDelete(int TemplateID)
        {
            Remove("Template", TemplateID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/TemplateGet_FromIDList", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 TemplateGet_FromIDList(string TemplateIDs)
        {
            return Begin().Store.GetList("Template", TemplateIDs);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/TemplateSetDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void TemplateSetDelete(int TemplateSetID)
        {
            Remove("TemplateSet", TemplateSetID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/TemplateSetUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 TemplateSetUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/TemplateUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 TemplateUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/TerminologyUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 TerminologyUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/TranscodeCallbackUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 TranscodeCallbackUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/Transcode_CheckStatus", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void Transcode_CheckStatus()
        {
            throw NotSupported("Transcode_CheckStatus");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/Transcode_SubmitJob", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 Transcode_SubmitJob(int MediaID)
        {
            throw NotSupported("Transcode_SubmitJob");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/TranscriptDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void TranscriptDelete(long TranscriptID)
        {
            Remove("Transcript", TranscriptID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/TranscriptGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 TranscriptGet(int TranscriptID, int MeetingID)
        {
            return Begin().Store.Get("Transcript", "TranscriptID", TranscriptID, "MeetingID", MeetingID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/TranscriptPublish", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void TranscriptPublish(int TranscriptID, DateTime PublishDate)
        {
            throw NotSupported("TranscriptPublish");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/TranscriptUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 TranscriptUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/UserAccountBeginPasswordReset", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 UserAccountBeginPasswordReset(string UserLoginorEmail)
        {
            throw NotSupported("UserAccountBeginPasswordReset");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/UserAccountDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void UserAccountDelete(int UserID)
        {
            Remove("UserAccount", UserID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/UserAccountForgotUserName", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void UserAccountForgotUserName(string Email)
        {
            throw NotSupported("UserAccountForgotUserName");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/UserAccountUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 UserAccountUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/UserCommentDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void UserCommentDelete(long UserCommentID)
        {
            Remove("UserComment", UserCommentID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/UserCommentGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 UserCommentGet(int UserCommentID, int ResolutionID, int CommunicationID, int PublicHearingID, int AttachmentID, int AcceptMinutesID, int MeetingID)
        {
            return Begin().Store.Get("UserComment", "UserCommentID", UserCommentID, "ResolutionID", ResolutionID, "CommunicationID", CommunicationID, "PublicHearingID", PublicHearingID, "AttachmentID", AttachmentID, "AcceptMinutesID", AcceptMinutesID, "MeetingID", MeetingID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/UserCommentGetFromList", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 UserCommentGetFromList(string UsersList, string ResolutionsList, string AttachmentsList, string CommunicationsList, string PublicHearingsList, string AcceptMinutesList, string MeetingList)
        {
            throw NotSupported("UserCommentGetFromList");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/UserCommentUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 UserCommentUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/VotePassBasisGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 VotePassBasisGet(int VotePassBasisID)
        {
            return Begin().Store.Get("VotePassBasis", "VotePassBasisID", VotePassBasisID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/VotePassBasisUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 VotePassBasisUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/VoteResultDelete", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void VoteResultDelete(int VoteResultID)
        {
            Remove("VoteResult", VoteResultID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/VoteResultGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 VoteResultGet(int VoteResultID)
        {
            return Begin().Store.Get("VoteResult", "VoteResultID", VoteResultID);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/VoteResultUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 VoteResultUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/VoteTermUpdate", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 VoteTermUpdate(DB_1_0 ds)
        {
            return Save(ds);
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/WebsiteCurrentMeetingByMostRecentMediaGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 WebsiteCurrentMeetingByMostRecentMediaGet(int iMeetingGroupID)
        {
            throw NotSupported("WebsiteCurrentMeetingByMostRecentMediaGet");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/WebsiteCurrentMeetingGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 WebsiteCurrentMeetingGet(int iMeetingGroupID)
        {
            throw NotSupported("WebsiteCurrentMeetingGet");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/WebsiteDashboardGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 WebsiteDashboardGet(DateTime DateFrom, DateTime DateTo, string MeetingStatus, int DepartmentID)
        {
            throw NotSupported("WebsiteDashboardGet");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/WebsiteMediaCenterGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 WebsiteMediaCenterGet(DateTime DateFrom, DateTime DateTo)
        {
            throw NotSupported("WebsiteMediaCenterGet");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/WebsiteMeetingDetailGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 WebsiteMeetingDetailGet(int MeetingID)
        {
            throw NotSupported("WebsiteMeetingDetailGet");
        }

        [WebMethod]
        [SoapDocumentMethod("http://tempuri.org/MinuteTraqService/Data_1_0/WebsiteWebcastGet", RequestNamespace = Ns, ResponseNamespace = Ns, Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DB_1_0 WebsiteWebcastGet(int MeetingID, int MediaID, int MinutesItemID, int MediaEventID, long TranscriptLineID)
        {
            throw NotSupported("WebsiteWebcastGet");
        }
    }
}
