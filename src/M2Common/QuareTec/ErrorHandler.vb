Option Compare Text
Option Strict On

Imports M2Common
Namespace Global.M2Common
<ExUtil.FriendlyErrorIgnore()>
Public Class ErrorHandler

    Public Const DefaultAdminPortalURI As String = "https://admin.vendor.example"

    ''' <summary>
    ''' the location for posting exception reports
    ''' </summary>
    Public Const CURLErrorLogUpload As String = "{0}/Services/BugSubmit.aspx"

    ''' <summary>
    ''' the location for posting manual support tickets
    ''' </summary>
    Public Const CURLSupportTicketUpload As String = "{0}/Services/SupportTicketSubmit.aspx"

    ''' <summary>
    ''' location where reporting information is sent and where exception reports are sent
    ''' </summary>
    Private mAdminPortalURI As String

    ''' <summary>
    ''' exists so that reports can occur
    ''' </summary>
    Private moErrorLogger As ErrorLogger = Nothing

    ''' <summary>
    ''' the error translations, copied in when the handler is initialized
    ''' </summary>
    Private moErrorTranslationTable As DB_1_0.ErrorTranslationDataTable

    ''' <summary>
    ''' used to send reports and translate errors
    ''' </summary>
    Private moAgency As DB_1_0.AgencyRow

    ''' <summary>
    ''' user for errors
    ''' </summary>
    Private moUserAccount As DB_1_0.UserAccountRow

    Private msMainPackageName As String
    Private moLatestUpdateableVersion As Version
    Private moCurrentVersion As Version

    Public ReadOnly Property AdminPortalURI As String
        Get
            Return mAdminPortalURI
        End Get
    End Property

    Public ReadOnly Property IsInitialized(fRequireErrorTranslation As Boolean) As Boolean
        Get
            ' With fRequireErrorTranslation False, only the agency and user must be set.
            Return (Not fRequireErrorTranslation Or
                moErrorTranslationTable IsNot Nothing) AndAlso
                    Agency IsNot Nothing AndAlso
                    UserAccount IsNot Nothing
        End Get
    End Property

    ''' <summary>
    ''' makes the error logger available
    ''' </summary>
    Public ReadOnly Property Logger As ErrorLogger
        Get
            Return moErrorLogger
        End Get
    End Property

    ''' <summary>
    ''' the agency for this tool
    ''' </summary>
    Public ReadOnly Property Agency As DB_1_0.AgencyRow
        Get
            Return moAgency
        End Get
    End Property

    ''' <summary>
    ''' the user account for this tool
    ''' </summary>
    Public ReadOnly Property UserAccount As DB_1_0.UserAccountRow
        Get
            Return moUserAccount
        End Get
    End Property

    Public ReadOnly Property MainPackageName As String
        Get
            Return msMainPackageName
        End Get
    End Property

#Region "Subs"

    Public Sub Initialize(
        sMainPackageName As String,
        oTable As DB_1_0.ErrorTranslationDataTable,
        oAgency As DB_1_0.AgencyRow,
        oUser As DB_1_0.UserAccountRow,
        adminPortalURI As String,
        Optional oLatestUpdateableVersion As Version = Nothing,
        Optional oCurrentVersion As Version = Nothing)
        ' Once the translation table, agency and user are set, later calls change nothing,
        ' including the portal URI and versions.
        If IsInitialized(True) Then Exit Sub

        ' assign the admin portal url
        mAdminPortalURI = adminPortalURI

        ' assign the logger
        moErrorLogger = New ErrorLogger(Me)

        ' assign the main package name
        msMainPackageName = sMainPackageName

        ' create the table by copying it
        moErrorTranslationTable = CType(oTable.Copy, DB_1_0.ErrorTranslationDataTable)

        ' merge the parameters with a new database
        Dim oDB As New DB
        Util.MergeRow(oDB, oAgency)
        Util.MergeRow(oDB, oUser)

        ' assign the agency and user objects
        moAgency = oDB.Agency(0)
        moUserAccount = oDB.UserAccount(0)
        ' Passing Nothing keeps the earlier value; without both versions the upgrade message is
        ' never produced.
        If oLatestUpdateableVersion IsNot Nothing Then
            moLatestUpdateableVersion = oLatestUpdateableVersion
        End If
        If oCurrentVersion IsNot Nothing Then
            moCurrentVersion = oCurrentVersion
        End If
    End Sub

    ''' <summary>
    ''' An exception that is already an MTFriendlyException is returned as is, so iStyle and
    ''' sDefaultTitle apply only to new translations.
    ''' </summary>
    Public Function ExMakeFriendly(
        ex As Exception,
        Optional iStyle As MsgBoxStyle = CType(-1, MsgBoxStyle),
        Optional sDefaultTitle As String = "") _
         As MTFriendlyException

        Dim exFriendly As MTFriendlyException = TryCast(ex, MTFriendlyException)
        Dim resultException As MTFriendlyException

        If Not exFriendly Is Nothing Then
            resultException = exFriendly
        Else
            ' try to translate the error into a friendly message
            resultException = New MTFriendlyException(moErrorTranslationTable, ex, iStyle, sDefaultTitle, False)
        End If

        Return resultException
    End Function

    Public Function GetSuggestUpgradeMessage(oException As MTFriendlyException) As String
        Dim suggestUpgradeMessage As String = ""
        ' Test runs never get upgrade text.
        If Util.IsRunningTests Then
            Return String.Empty
        End If
        ' Option Compare Text makes the package name check case-insensitive. Example: current 8.4
        ' and latest 8.5 with an untranslated error produce the message, and the leading blank
        ' line lets it follow another message.
        If msMainPackageName = "MinuteTraq" AndAlso
            moLatestUpdateableVersion IsNot Nothing AndAlso
            moCurrentVersion IsNot Nothing AndAlso
            moLatestUpdateableVersion.CompareTo(moCurrentVersion) > 0 AndAlso
            oException.Translated = False Then
            suggestUpgradeMessage = vbCrLf & vbCrLf & "Your are currently running version " & moCurrentVersion.ToString() & ". Updating to version " & moLatestUpdateableVersion.ToString() & " may help avoid this issue in the future."
        End If
        Return suggestUpgradeMessage
    End Function

#End Region

End Class
End Namespace
