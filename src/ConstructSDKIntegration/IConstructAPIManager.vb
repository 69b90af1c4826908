' Describes the Construct operations the integration needs: get a record by custom ID, search a
' date range with an optional limit, list and download documents, and update a record condition.
Imports Accela.Web.SDK
Public Interface IConstructAPIManager
    ReadOnly Property ConfigProvider As IConfigurationProvider
    Function GetRecordByCustomID(customID As String) As Models.Record
    Function SearchRecords(fromDate As Date, toDate As Date, query As String, filterByCondition As Boolean, Optional recordLimit As Integer = -1) As Models.Record()
    Function GetRecordDocuments(recordID As String) As Models.Document()
    Function DownloadDocument(documentID As Integer) As IO.Stream
    Sub UpdateRecordCondition(recordID As String, condition As Models.Condition)
End Interface
