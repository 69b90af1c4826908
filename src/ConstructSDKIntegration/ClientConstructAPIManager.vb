' Exposes record search, document listing, document download and condition updates through two SDK
' handlers that are built once in the constructor. Every call goes through CallPlatformAPI. Each
' lambda passed to it fetches the access token itself, so a retry after an invalidated token asks
' the token manager again. Keyword filtering of search results happens locally, after the platform
' returns the records.
Imports Accela.Web.SDK
Imports Accela.Web.SDK.Models
Imports M2Common

''' <summary>
''' Wraps the SDK in functions and returns the objects the client code wants to deal with directly.
''' </summary>
''' <remarks></remarks>
Friend Class ClientConstructAPIManager
    Implements IConstructAPIManager

    Private mDocumentService As IDocument
    Private mRecordService As IRecord
    ''' <summary>
    ''' Also serves as the SDK configuration provider exposed through ConfigProvider.
    ''' </summary>
    Private mConfig As IntegrationConfig
    Private mTokenManager As TokenManager

    Public ReadOnly Property ConfigProvider As Accela.Web.SDK.IConfigurationProvider Implements IConstructAPIManager.ConfigProvider
        Get
            Return mConfig
        End Get
    End Property

    Sub New(config As IntegrationConfig, tokenManager As TokenManager)
        ' This must be set before the handlers are built, because ConfigProvider reads this field
        ' and is passed to each handler.
        mConfig = config
        mTokenManager = tokenManager
        mDocumentService = New DocumentHandler(config.AppID, config.AppSecret, ApplicationType.CIAP, String.Empty, ConfigProvider)
        mRecordService = New RecordHandler(config.AppID, config.AppSecret, ApplicationType.CIAP, String.Empty, ConfigProvider)
    End Sub

    ''' <summary>
    ''' Runs the SDK call. If it throws, the token manager is asked whether the failure came from an
    ''' invalidated token. If so, the same call runs exactly once more and any second exception
    ''' propagates. Otherwise the original exception is rethrown.
    ''' </summary>
    Private Function CallPlatformAPI(Of T, TResult)(svc As T, action As Func(Of T, TResult)) As TResult
        Dim res As TResult

        Try
            res = action.Invoke(svc)
        Catch ex As Exception
            If mTokenManager.CheckTokenInvalidated(ex) Then
                res = action.Invoke(svc)
            Else
                Throw
            End If
        End Try

        Return res

    End Function

    ''' <summary>
    ''' https://developer.accela.com/docs/api_reference/api_record_search.html
    ''' </summary>
    ''' <param name="customID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetRecordByCustomID(customID As String) As Record Implements IConstructAPIManager.GetRecordByCustomID

        Return CallPlatformAPI(mRecordService,
            Function(svc As IRecord) As Record
                ' Matches on customId alone and asks for one result, in the argument position that
                ' SearchRecords fills with recordLimit.
                Dim filter = New RecordFilter() With {.customId = customID}
                Dim result = svc.SearchRecords(mTokenManager.GetAccessToken(False), filter, Nothing, -1, 1, Nothing, Nothing, Nothing)
                ' The not-found error is thrown inside the lambda, so it also passes through the
                ' token check in CallPlatformAPI before it reaches the caller.
                If result Is Nothing OrElse Util.IsEmpty(result.Data) Then
                    RecordUpdateResult.ThrowNotFoundError("The Record with ID " & customID & " was not found in the Accela Platform")
                End If
                Return result.Data.FirstOrDefault()
            End Function)

    End Function

    ''' <summary>
    ''' Use /v1/search/{module}/records/ to searches for Application and Licensing Records.
    ''' https://developer.accela.com/docs/api_reference/api_construct_search.html
    ''' </summary>
    ''' <param name="startDate"></param>
    ''' <param name="endDate"></param>
    ''' <param name="recordLimit"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Function SearchRecords(startDate As DateTime, endDate As Date, query As String, filterByCondition As Boolean, Optional recordLimit As Integer = -1) As Record() Implements IConstructAPIManager.SearchRecords
        ' Both bounds are sent as UTC in the sortable "u" pattern, for example "2014-01-05
        ' 17:00:00Z".
        Dim recFilter As New RecordFilter With {
            .openedDate = startDate.ToUniversalTime.ToString("u"),
            .endOpenedDate = endDate.ToUniversalTime.ToString("u")
            }

        ' Related data requested with each record; conditions are added only when filtering by
        ' condition.
        Dim fields = "address,customForms,contacts"

        If filterByCondition Then
            fields &= ",conditions"
            ' Restricts results to records with a condition whose group equals the configured
            ' FilterGroupValue.
            recFilter.condition = New Condition() With {
            .group = New Group With {
                .value = mConfig.FilterGroupValue
                }
            }
        End If

        Dim recordResult = CallPlatformAPI(mRecordService,
            Function(r As IRecord) As ResultDataPaged(Of Record)
                Return r.SearchRecords(mTokenManager.GetAccessToken(False), recFilter, Nothing, -1, recordLimit, Nothing, Nothing, fields)
            End Function)

        ' A missing or empty result yields an empty array rather than Nothing.
        If recordResult Is Nothing OrElse Util.IsEmpty(recordResult.Data) Then
            Return {}
        Else
            ' The keyword query is applied after the platform search, so recordLimit caps the
            ' records fetched, not the matches returned.
            Return recordResult.Data.Where(Function(rec) CheckSearchTerms(rec, query)).ToArray()
        End If
    End Function

    Private Function CheckSearchTerms(rec As Record, query As String) As Boolean
        ' A blank or whitespace-only query keeps every record.
        If Util.IsNullOrEmptyOrWhitespace(query) Then Return True

        ' Terms are split on spaces, with empty terms dropped. A record matches when any one
        ' term appears in any checked field.
        Dim terms = query.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)

        ' Fields are tried in order and the first hit returns True. For example, the query "oak
        ' smith" keeps a record whose address city is "Oakdale" even if no other field matches.
        If Util.NotNullOrEmpty(rec.customId) AndAlso CheckSearchTerms(rec.customId, terms) Then Return True
        If rec.type IsNot Nothing AndAlso
            (CheckSearchTerms(rec.type.type, terms) OrElse
                CheckSearchTerms(rec.type.group, terms) OrElse
                CheckSearchTerms(rec.type.subType, terms)) Then Return True


        For Each add In Util.Ne(rec.addresses)
            If CheckSearchTerms(add.addressLine1, terms) OrElse
                CheckSearchTerms(add.addressLine2, terms) OrElse
                CheckSearchTerms(add.city, terms) Then Return True
        Next

        If CheckSearchTerms(rec.id, terms) OrElse
                CheckSearchTerms(rec.name, terms) OrElse
                CheckSearchTerms(rec.createdBy, terms) OrElse
                CheckSearchTerms(rec.description, terms) Then Return True

        Return False
    End Function

    ''' <summary>
    ''' Case-insensitive substring test that returns True as soon as one term occurs in the field.
    ''' </summary>
    Private Function CheckSearchTerms(field As String, terms As String()) As Boolean
        For Each term In terms
            If Util.ContainsIgnoreCase(field, term) Then Return True
        Next
        Return False
    End Function

    Public Function GetRecordDocuments(recordID As String) As Document() Implements IConstructAPIManager.GetRecordDocuments
        Return CallPlatformAPI(mRecordService, Function(r As IRecord) Util.Ne(r.GetRecordDocuments(recordID, mTokenManager.GetAccessToken(False), Nothing)).ToArray())
    End Function

    Public Function DownloadDocument(documentID As Integer) As IO.Stream Implements IConstructAPIManager.DownloadDocument
        ' Document ids are integers on this interface, but the SDK call takes them as strings.
        Return CallPlatformAPI(mDocumentService, Function(svc As IDocument) svc.DownloadDocument(documentID.ToString(), mTokenManager.GetAccessToken(False), Nothing, Nothing))
    End Function

    Public Sub UpdateRecordCondition(recordID As String, condition As Condition) Implements IConstructAPIManager.UpdateRecordCondition
        ' The type arguments are given explicitly and the lambda returns True only because
        ' CallPlatformAPI needs a result type; the value is discarded.
        CallPlatformAPI(Of IRecord, Boolean)(mRecordService,
            Function(svc As IRecord) As Boolean
                svc.UpdateRecordCondition(recordID, condition, mTokenManager.GetAccessToken(False))
                Return True
            End Function)
    End Sub
End Class
