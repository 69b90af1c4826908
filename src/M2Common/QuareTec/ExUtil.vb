' Centralizes exception handling: the ExUtil module turns each exception into an
' MTFriendlyException through Master.ErrorHandler, logs it, and may show it in a message box
' unless the exception is quiet or SilentErrorsMode is on. ExUtilInitialize should run first so
' the error handler holds the translation table, agency, user and admin portal base address.
' MTFriendlyException finds where an error was handled and thrown by walking stack frames for
' application namespaces, then scores error translation rows to choose a friendly title, text and
' severity. The module also reads installed .NET Framework versions from the registry for logging,
' and posts support tickets as JSON.
Option Compare Text

Imports M2Common
Imports System.Reflection
Imports Microsoft.Win32

Imports log4net

Namespace Global.M2Common
<ExUtil.FriendlyErrorIgnore()>
Public Module ExUtil
    ''' <summary>
    ''' The log4net logger is named after this module's own type, found through reflection rather
    ''' than a literal type reference.
    ''' </summary>
    Private ReadOnly Log As ILog = log4net.LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)
    Private _SilentErrorsMode As Boolean
    ''' <summary>
    ''' Base address used by SubmitSupportTicket; ExUtilInitialize overwrites it with the value
    ''' passed in, whose default is the same address.
    ''' </summary>
    Private mAdminPortalURI As String = "https://admin.portal.example"

    'Needed to avoid forcing a reference to the Pacakge class
    Public Property SilentErrorsMode As Boolean
        Get
            Return _SilentErrorsMode
        End Get
        Set(value As Boolean)
            _SilentErrorsMode = value
        End Set
    End Property

    ''' <summary>
    ''' Helper property to access the error logger
    ''' </summary>
    Public ReadOnly Property MTErrorLogger As ErrorLogger
        Get
            ' Reads straight through Master.ErrorHandler, so the handler must already exist when
            ' this is read.
            Return Master.ErrorHandler.Logger
        End Get
    End Property

    '--- INITIALIZE ---
    Public ReadOnly Property ExUtilInitialized(fRequireErrorTranslation As Boolean) As Boolean
        Get
            ' Any exception from the handler, for example when it hasn't been created yet, is
            ' reported as not initialized; MTFriendlyException relies on this to skip translation
            ' rather than fail.
            Try
                Return Master.ErrorHandler.IsInitialized(fRequireErrorTranslation)
            Catch
                Return False
            End Try
        End Get
    End Property
    Public Sub ExUtilInitialize(sMainPackageName As String, oTable As DB_1_0.ErrorTranslationDataTable, oAgency As DB_1_0.AgencyRow, oUser As DB_1_0.UserAccountRow, Optional oLatestUpdateableVersion As Version = Nothing, Optional oCurrentVersion As Version = Nothing, Optional adminPortalURI As String = "https://admin.portal.example")
        Log.InfoFormat("DefaultAdminPortalURI changed to https: https://admin.portal.example - Exutil.vb, private variable")
        ' The stored address is what SubmitSupportTicket posts to; the same value also goes to the
        ' error handler.
        mAdminPortalURI = adminPortalURI
        Master.ErrorHandler.Initialize(sMainPackageName, oTable, oAgency, oUser, adminPortalURI, oLatestUpdateableVersion, oCurrentVersion)
    End Sub

    Public Sub LogDotNetInfo()
        Dim versions As IList(Of Version) = GetVersionFromRegistry()

        If versions IsNot Nothing AndAlso versions.Count > 0 Then
            ' Max compares Version values component by component, so 4.8.4084 wins over 4.0.0.0.
            LogDotNetVersions(".Net", versions.Max.ToString)

        End If
    End Sub

    ''' <summary>
    ''' Yields the highest installed version as text, or an empty string when the registry gives
    ''' none; logging that version is a side effect.
    ''' </summary>
    Public Function GetDotNetFWInfo() As String
        Dim returnValue As String = String.Empty

        Dim versions As IList(Of Version) = GetVersionFromRegistry()

        If versions IsNot Nothing AndAlso versions.Count > 0 Then
            'Return the Highest Version Number
            LogDotNetVersions(".Net", versions.Max.ToString)
            returnValue = versions.Max.ToString
        End If

        Return returnValue
    End Function

    Public Sub LogDotNetVersions(product As String, versionInfo As String)
        ' Logs only when both the handler and its logger exist, so calling this before
        ' initialization is harmless.
        If Master.ErrorHandler IsNot Nothing AndAlso
            Master.ErrorHandler.Logger IsNot Nothing Then

            ' An informational exception is used as a carrier so the version record travels the
            ' normal error log path, with product and version passed as extra arguments.
            Dim ex As MTFriendlyException = ExUtil.ExMakeFriendly(
                New Exception("Gathering latest installed .Net versions."),
                MsgBoxStyle.Information, "")

            Master.ErrorHandler.Logger.Log(ex, , product, versionInfo)
        End If
    End Sub

    ''' <summary>
    ''' Collects every parseable Version value under the NDP key: a v-prefixed subkey with its own
    ''' Version value contributes that, otherwise each of its child keys contributes its own Version
    ''' value.
    ''' </summary>
    Private Function GetVersionFromRegistry() As IList(Of Version)
        Dim result As New List(Of Version)
        Dim ndpKey As RegistryKey

        'Registry Functionality has to be accessed here,
        'Otherwise we get a Security Exception in our
        'Windows Tray App. Registry Functionality is there
        'by default in SCM, and would access it In WCF Service

        ndpKey = RegistryKey.OpenBaseKey(RegistryHive.LocalMachine, RegistryView.Default).OpenSubKey("SOFTWARE\Microsoft\NET Framework Setup\NDP\")
        ' Machines without the .NET Framework's setup keys (Mono) have no versions to give.
        If ndpKey Is Nothing Then Return result

        Try
            For Each versionKeyName As String In ndpKey.GetSubKeyNames()
                ' Only subkeys whose names begin with v are read as version entries; other subkeys
                ' under NDP are skipped.
                If versionKeyName.StartsWith("v") Then

                    Dim versionKey As RegistryKey = ndpKey.OpenSubKey(versionKeyName)
                    ' A missing Version value gives the empty-string default, which sends the
                    ' search down to the child keys below.
                    Dim name As String = DirectCast(versionKey.GetValue("Version", String.Empty), String)

                    If name <> String.Empty Then
                        Dim version As Version

                        ' A value that Version can't parse is dropped, so one malformed entry
                        ' doesn't stop the scan.
                        Try
                            version = New Version(name)
                            result.Add(version)

                        Catch ex As Exception
                            'Exception is Not used As Value is forced Not to be Nothing
                        End Try

                    Else
                        For Each subKeyName As String In versionKey.GetSubKeyNames()

                            Dim subKey As RegistryKey = versionKey.OpenSubKey(subKeyName)
                            name = DirectCast(subKey.GetValue("Version", String.Empty), String)

                            If name <> String.Empty Then
                                Dim version As Version
                                Try
                                    version = New Version(name)
                                    result.Add(version)
                                Catch ex As Exception
                                    'Exception is Not used As Value is forced Not to be Nothing
                                End Try
                            End If
                        Next
                    End If
                End If
            Next

        Finally
            If ndpKey IsNot Nothing Then
                ' Finally guarantees the NDP key is disposed even when reading a subkey throws.
                ndpKey.Dispose()
            End If
        End Try

        Return result
    End Function

    '--- Helpful User Prompts ---
    Public Sub Application_HandleException(sender As Object, oArgs As Threading.ThreadExceptionEventArgs)
        'Ignore errors caused by the application for now.  It appears as though it tries to drop the
        'Drop Down box, even when it is disabled.  Therefore an exception pops up even if you then click
        'on something that should be disabled.
        If oArgs.Exception.Message = "Can't call DropDown unless the Editor is in edit mode." Then Return
        ' For InvalidOperationException the available, minimum and maximum thread pool counts are
        ' logged before the prompt; the same two variables are reused for each pair.
        If TypeOf oArgs.Exception Is InvalidOperationException Then
            Dim iMaxWorkers, iMaxCompletionPort As Integer
            System.Threading.ThreadPool.GetAvailableThreads(iMaxWorkers, iMaxCompletionPort)
            ExLog("Available threads: worker=" & iMaxWorkers & " IO=" & iMaxCompletionPort)
            System.Threading.ThreadPool.GetMinThreads(iMaxWorkers, iMaxCompletionPort)
            ExLog("Min threads: worker=" & iMaxWorkers & " IO=" & iMaxCompletionPort)
            System.Threading.ThreadPool.GetMaxThreads(iMaxWorkers, iMaxCompletionPort)
            ExLog("Max threads: worker=" & iMaxWorkers & " IO=" & iMaxCompletionPort)
        End If
        ' Every other exception is logged and shown with a critical icon through the translating
        ' ExBox overload.
        ExBox(oArgs.Exception, MsgBoxStyle.Critical, "Unhandled Exception in MinuteTraq")
    End Sub

    ''' <summary>
    ''' Standard handler of exceptions
    ''' </summary>
    Public Sub ExRethrow(ex As Exception, Optional quiet As Boolean = False)
        ' Style -1 matches no case in MTFriendlyException's severity select, so severity starts as
        ' Informational until a translation row overrides it; the exception is logged before Quiet
        ' is set, then the friendly wrapper is thrown in place of the original.
        Dim ex2 As MTFriendlyException = ExMakeFriendly(ex, -1)
        ExLog(ex2)
        ex2.Quiet = quiet
        Throw ex2
    End Sub

    ''' <summary>
    ''' Standard handler of exceptions
    ''' </summary>
    Public Sub ExBox(ex As Exception, sTitle As String)
        ExBox(ex, MsgBoxStyle.Exclamation, sTitle)
    End Sub
    ''' <summary>
    ''' Standard handler of exceptions
    ''' </summary>
    Public Sub ExBox(ex As Exception)
        ' An empty default title is passed, so the title comes from the friendly exception if it
        ' has one.
        ExBox(ex, MsgBoxStyle.Exclamation, "")
    End Sub

    ''' <summary>
    ''' Called for when a custom error message is desired
    ''' </summary>
    ''' <param name="ex"></param>
    ''' <param name="sMessage"></param>
    ''' <param name="iStyle"></param>
    ''' <param name="sTitle"></param>
    ''' <remarks></remarks>
    Public Sub ExBox(ex As Exception, sMessage As String, iStyle As MsgBoxStyle, sTitle As String)
        ' Logs at the default Informational severity, then shows the caller's message in place of
        ' the exception text; when Empty reports the message or title empty, ex.Message and a
        ' generic title are used instead.
        ExLog(ex)
        If SilentErrorsMode = False Then
            MsgBox(IIf(Empty(sMessage), ex.Message, sMessage),
                   iStyle,
                   IIf(Empty(sTitle), "Error in MinuteTraq", sTitle))
        End If
    End Sub

    ''' <summary>
    ''' Does the majority of exception handling including logging, translations, and displaying
    ''' friendly error messages
    ''' </summary>
    ''' <param name="ex"></param>
    ''' <param name="iStyle"></param>
    ''' <param name="sDefaultTitle"></param>
    ''' <remarks></remarks>
    Public Sub ExBox(ex As Exception, iStyle As MsgBoxStyle, sDefaultTitle As String)
        ' The caller's style seeds the friendly exception's severity, which a matching translation
        ' row can override before ErrorMessageStyle is read below.
        Dim friendly As MTFriendlyException = ExMakeFriendly(ex, iStyle, sDefaultTitle)
        ExLog(friendly)
        ' Quiet suppresses the prompt and the upgrade lookup entirely, while SilentErrorsMode
        ' suppresses only the box; logging has already happened in both cases.
        If friendly.Quiet = False Then
            Dim sUpGradeMsg As String = ""
            ' An upgrade suggestion is appended to the message only when the agency has
            ' auto-update enabled.
            If Master.AgencySettings.AutoUpdateEnabled Then
                sUpGradeMsg = Master.ErrorHandler.GetSuggestUpgradeMessage(friendly)
            End If

            If SilentErrorsMode = False Then
                MsgBox(friendly.Message & sUpGradeMsg,
                   friendly.ErrorMessageStyle,
                   IIf(Empty(friendly.Title), sDefaultTitle, friendly.Title))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Standard logger of exceptions
    ''' </summary>
    ''' <param name="ex"></param>
    ''' <remarks>This was designed to return the detailed error handling, not really used in many places</remarks>
    <System.Runtime.CompilerServices.Extension()>
    Public Function ExLog(ex As Exception, Optional iSeverity As MTErrorLevel = MTErrorLevel.Informational, Optional SaveLocally As Boolean = True) As MTFriendlyException
        ' Returns Nothing instead of a friendly exception when the handler or its logger is
        ' missing, so callers must accept a Nothing result.
        If Master().ErrorHandler Is Nothing Then Return Nothing
        If Master().ErrorHandler.Logger Is Nothing Then Return Nothing
        ' Severity becomes a message box style that MTFriendlyException maps back: Warning goes
        ' through Exclamation back to Warning, Informational round-trips, and Debug becomes
        ' Critical; an unlisted level keeps Critical.
        Dim iSeverityStyle As MsgBoxStyle = MsgBoxStyle.Critical
        Select Case iSeverity
            Case MTErrorLevel.Warning : iSeverityStyle = MsgBoxStyle.Exclamation
            Case MTErrorLevel.Informational : iSeverityStyle = MsgBoxStyle.Information
            Case MTErrorLevel.Critical : iSeverityStyle = MsgBoxStyle.Critical
            Case MTErrorLevel.Debug : iSeverityStyle = MsgBoxStyle.Critical
        End Select
        Dim oFriendly As MTFriendlyException = ExMakeFriendly(ex, iSeverityStyle)
        ' Skips writing when the friendly exception is already marked Logged, so repeated ExLog
        ' calls don't add duplicate entries.
        If oFriendly.Logged Then Return oFriendly
        ' SaveLocally is passed through unchanged to the logger.
        Master.ErrorHandler.Logger.Log(oFriendly, SaveLocally)
        Return oFriendly
    End Function

    Public Sub ExLog(sMessage As String)
        ' Wrapping the text in a plain Exception sends it down the same path at Informational
        ' severity.
        ExLog(New Exception(sMessage))
    End Sub

    Friend Function ExMakeFriendly(ex As Exception, Optional iStyle As MsgBoxStyle = -1, Optional sDefaultTitle As String = "") As MTFriendlyException
        ' All wrapping is delegated to the error handler, which holds the translation table; a
        ' style of -1 means none was chosen.
        Return Master.ErrorHandler.ExMakeFriendly(ex, iStyle, sDefaultTitle)
    End Function

    Public Sub ExSaveErrorLog()
        ' Nothing is written when no logger is available.
        If MTErrorLogger IsNot Nothing Then MTErrorLogger.LogSave(Nothing)
    End Sub

    Public Function SubmitSupportTicket(sAgency As String, sUser As String, sProduct As String, sError As String) As Boolean
        ' Serialization happens outside the Try, so a serialization failure reaches the caller,
        ' while any upload failure becomes a False result.
        Dim sRequest As String = SerializationHelper.ToJSON(Of SupportTicket)(New SupportTicket(sAgency, sUser, sProduct, sError))
        Try
            ' ASCII encoding turns any non-ASCII character in the ticket text into a question
            ' mark.
            Dim byteArray As Byte() = System.Text.Encoding.ASCII.GetBytes(sRequest)
            Dim oWebClient As New System.Net.WebClient()
            oWebClient.Headers.Add("Content-Type", "text/json")
            ' UploadData sends a POST to the Services path under the base address set by
            ' ExUtilInitialize.
            oWebClient.UploadData(String.Format("{0}/Services/SupportTicketSubmit.aspx", mAdminPortalURI), byteArray)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Plain data holder whose four public fields carry the ticket content to the JSON serializer.
    ''' </summary>
    Public Class SupportTicket
        Public Sub New(sAgency As String,
                       sUser As String,
                       sProduct As String,
                       sError As String)
            Agency = sAgency
            User = sUser
            Product = sProduct
            [Error] = sError
        End Sub
        Public Agency As String
        Public User As String
        Public Product As String
        ''' <summary>
        ''' Brackets are needed because Error is a reserved word in Visual Basic.
        ''' </summary>
        Public [Error] As String
    End Class
    Public Class FriendlyErrorIgnore
        Inherits Attribute
    End Class
End Module

''' <summary>
''' Carries the original exception as InnerException together with the handled and thrown locations,
''' an application-only stack trace, and the friendly title, message and severity chosen from
''' translation rows.
''' </summary>
Public Class MTFriendlyException
    Inherits Exception

    ''' <summary>
    ''' Frames found by the constructor's stack walks; Nothing when a walk failed.
    ''' </summary>
    Private moLocationHandled As StackFrame
    Private moLocationThrown As StackFrame
    ''' <summary>
    ''' Cache for the cleaned inner message built lazily by ExceptionMessage.
    ''' </summary>
    Private msExceptionMessage As String
    Private msFriendlyMessage As String
    Private msFriendlyTitle As String
    Private mfQuiet As Boolean
    Private miSeverity As MTErrorLevel
    ''' <summary>
    ''' ID of the best-scoring translation row; stays 0 when no row is scored.
    ''' </summary>
    Private miErrorTranslationID As Integer
    Private mfTranslated As Boolean
    Private msStackTraceEx As String
    ''' <summary>
    ''' Read by ExLog to skip a repeated write; nothing in this class sets it.
    ''' </summary>
    Public Logged As Boolean = False

    Public Sub New(oTranslationTable As DB_1_0.ErrorTranslationDataTable,
                   ex As Exception,
                   Optional iMsgBoxStyle As MsgBoxStyle = -1,
                   Optional sDefaultTitle As String = "",
                   Optional fQuiet As Boolean = False)
        ' The original exception becomes InnerException, which LocationThrown, ExceptionMessage
        ' and StackTrace all read.
        MyBase.New(ex.Message, ex)
        msFriendlyTitle = sDefaultTitle
        mfQuiet = fQuiet
        Try
            Dim oST As New StackTrace
            ' Starting at 1 skips this constructor's own frame; because the field is set before
            ' the test, it ends on the first application frame, or on the last frame seen if none
            ' qualifies.
            For i As Integer = 1 To oST.FrameCount - 1
                moLocationHandled = oST.GetFrame(i)
                Dim oMethod As MethodBase = oST.GetFrame(i).GetMethod
                If IsValidMethod(oMethod) Then Exit For
            Next
        Catch
            moLocationHandled = Nothing
        End Try
        Try
            Dim oST As New StackTrace
            oST = New StackTrace(ex, True)
            ' Frame 0 of the exception's own trace is the throw point, so this keeps the
            ' application method nearest to where the error arose.
            For i As Integer = 0 To oST.FrameCount - 1
                moLocationThrown = oST.GetFrame(i)
                Dim oMethod As MethodBase = oST.GetFrame(i).GetMethod
                If IsValidMethod(oMethod) Then Exit For
            Next
        Catch
            moLocationThrown = Nothing
        End Try

        'First add the client method calls to the exception stacktrace
        Dim oFriendlyST As StackTrace
        Try
            oFriendlyST = New StackTrace
            oFriendlyST = New StackTrace
            ' Only application frames are appended, one per line as type plus signature;
            ' StackTrace falls back to this text when the inner exception has no trace.
            For i As Integer = 0 To oFriendlyST.FrameCount - 1
                Dim oMethod As MethodBase = oFriendlyST.GetFrame(i).GetMethod
                If IsValidMethod(oMethod) Then
                    Me.msStackTraceEx &= oMethod.ReflectedType.ToString() & "." & oMethod.ToString() & vbCrLf
                End If
            Next
        Catch
            msStackTraceEx = String.Empty
        End Try
        ' -1 and any other unlisted style land on Informational.
        Select Case iMsgBoxStyle
            Case MsgBoxStyle.Exclamation : miSeverity = MTErrorLevel.Warning
            Case MsgBoxStyle.Information : miSeverity = MTErrorLevel.Informational
            Case MsgBoxStyle.Critical : miSeverity = MTErrorLevel.Critical
            Case Else : miSeverity = MTErrorLevel.Informational
        End Select
        ' Translation runs only when the handler reports it was initialized with a translation
        ' table; otherwise the default title and the raw message stand.
        If ExUtil.ExUtilInitialized(True) Then
            Try
                'Find ID Translation Record based on LocationHandled, LocationThrown and FindText
                Dim oValidErrorTransList() As DB_1_0.ErrorTranslationRow =
                    oTranslationTable.FindTableRows(Of DB_1_0.ErrorTranslationRow)(
                    "LocationHandled like " & Util.Quote("%" & LocationHandled & "%") &
                    " or LocationThrown like " & Util.Quote("%" & LocationThrown & "%") &
                    " or Title like" & Util.Quote("%" & sDefaultTitle & "%"), "", DataViewRowState.None).ToArray
                ' Starting at -1 lets the first row become best even with a score of 0; because >=
                ' is used, a later row that ties takes over.
                Dim iPriorityHighest As Integer = -1
                mfTranslated = False
                For Each oValidErrorTranslationRow In oValidErrorTransList
                    Dim iPriority As Integer = 0
                    ' Each test asks whether this exception's location, title or message contains
                    ' the row's stored text; a null column never counts as a match.
                    Dim fLocationHandledMatches As Boolean = (Not oValidErrorTranslationRow.IsLocationHandledNull AndAlso LocationHandled.Contains(oValidErrorTranslationRow.LocationHandled))
                    Dim fLocationThrownMatches As Boolean = (Not oValidErrorTranslationRow.IsLocationThrownNull AndAlso LocationThrown.Contains(oValidErrorTranslationRow.LocationThrown))
                    Dim fTitleMatches As Boolean = (Not oValidErrorTranslationRow.IsTitleNull AndAlso sDefaultTitle.Contains(oValidErrorTranslationRow.Title))
                    Dim fFindTextMatches As Boolean = (Not oValidErrorTranslationRow.IsFindTextNull AndAlso ExceptionMessage.Contains(oValidErrorTranslationRow.FindText))

                    ' For example, LocationHandled matching (2), LocationThrown null (1), Title
                    ' null (1) and FindText stored but absent from the message (-1000) total -996,
                    ' so that row can't supply any text.
                    iPriority += TranslationRowFieldScore(fLocationHandledMatches, oValidErrorTranslationRow.IsLocationHandledNull)
                    iPriority += TranslationRowFieldScore(fLocationThrownMatches, oValidErrorTranslationRow.IsLocationThrownNull)
                    iPriority += TranslationRowFieldScore(fTitleMatches, oValidErrorTranslationRow.IsTitleNull)
                    iPriority += TranslationRowFieldScore(fFindTextMatches, oValidErrorTranslationRow.IsFindTextNull)

                    ' The ID tracks the highest score even when it is negative, so a row that
                    ' failed a field still sets ErrorTranslationID if nothing scores higher.
                    If iPriority >= iPriorityHighest Then
                        iPriorityHighest = iPriority
                        Me.miErrorTranslationID = oValidErrorTranslationRow.ErrorTranslationID
                    End If
                    ' Only rows with no failed field contribute; a row at or above the best score
                    ' so far overwrites, and a lower one only fills a title or message that is
                    ' still empty.
                    If iPriority >= 0 Then
                        If (iPriority >= iPriorityHighest Or miSeverity = -1) _
                            And Not oValidErrorTranslationRow.IsErrorLevelNull Then
                            Me.miSeverity = oValidErrorTranslationRow.ErrorLevel
                        End If
                        If (iPriority >= iPriorityHighest Or Empty(msFriendlyTitle)) _
                            And Not oValidErrorTranslationRow.IsFriendlyTitleNull Then
                            Me.msFriendlyTitle = oValidErrorTranslationRow.FriendlyTitle
                        End If
                        If (iPriority >= iPriorityHighest Or Empty(msFriendlyMessage)) _
                            And Not oValidErrorTranslationRow.IsFriendlyTextNull Then
                            Me.msFriendlyMessage = oValidErrorTranslationRow.FriendlyText
                        End If
                    End If
                Next

                ' Translated requires a best score above zero, for example FindText matching with
                ' the other three columns null: 2 + 1 + 1 + 1 = 5.
                If iPriorityHighest > 0 Then
                    Me.mfTranslated = True
                End If
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The inner exception's real trace is preferred; the application-only trace built in the
    ''' constructor is used only when that is empty.
    ''' </summary>
    Public Overrides ReadOnly Property StackTrace As String
        Get
            Dim result As String = ""
            If InnerException IsNot Nothing Then result = InnerException.StackTrace
            If Not Empty(result) Then
                Return result
            Else
                Return msStackTraceEx
            End If
        End Get
    End Property

    ''' <summary>
    ''' A match scores 2 and a null column acts as a wildcard worth 1, while a stored value that
    ''' doesn't match costs 1000, so one mismatch outweighs any possible total, at most 8.
    ''' </summary>
    Private Function TranslationRowFieldScore(fMatches As Boolean, fIsNull As Boolean) As Integer
        If fMatches Then Return 2
        If Not fMatches And Not fIsNull Then Return -1000
        If Not fMatches And fIsNull Then Return 1
        Return 0
    End Function

    Private Function IsValidMethod(oMethod As System.Reflection.MethodBase) As Boolean
        ' Under Option Compare Text these equality tests ignore case, so frames from this module
        ' are excluded and locations point at its callers.
        If oMethod.ReflectedType.Namespace = "ExUtil" Then Return False
        If oMethod.ReflectedType.Name = "ExUtil" Then Return False
        ' Any type whose name contains errorhandler is excluded as well, so the handler's own
        ' frames never become the location.
        If oMethod.ReflectedType.Name.ToLower.Contains("errorhandler") Then Return False

        Dim sNamespace As String = oMethod.ReflectedType.Namespace
        'First look at our main package name if given (that was passed on initialization)
        If Util.NotNullOrEmpty(Master.ErrorHandler.MainPackageName) AndAlso sNamespace.StartsWith(Master.ErrorHandler.MainPackageName) Then Return True

        'More generic alternative
        sNamespace = sNamespace.ToLower
        ' Failing the package name, the namespace is lowercased and either built-in prefix
        ' qualifies.
        Return sNamespace.StartsWith("minutetraq") Or sNamespace.StartsWith("m2")
    End Function

    Public ReadOnly Property LocationHandled As String
        Get
            ' The line number appears only when debug symbols provide one; GetFileLineNumber gives
            ' 0 otherwise, and LocationFormat then omits it.
            Return LocationFormat(Me.moLocationHandled, True)
        End Get
    End Property

    Public ReadOnly Property LocationThrown As String
        Get
            ' Web service failures carry the server's trace inside the message text, so the thrown
            ' location is parsed from that text instead of local frames.
            If InnerException.Message.StartsWith("System.Web.Services.Protocols.SoapException") Then
                Return ParseServerException()
            Else
                Return LocationFormat(Me.moLocationThrown, True)
            End If
        End Get
    End Property

    Public ReadOnly Property ExceptionMessage As String
        Get
            ' The cleaned message is cached, so the string work below runs at most once per
            ' instance once it yields non-empty text.
            If Not Empty(msExceptionMessage) Then Return msExceptionMessage
            msExceptionMessage = InnerException.Message.Replace("&quot;", "'")

            'Check for service layer web error
            If msExceptionMessage.IndexOf("System.Web.Services.Protocols.SoapException: Server was unable to process request. --->") = 0 Then
                ' Cuts through the second colon: for a message of the form SoapException prefix:
                ' server phrase ---> System.Exception: text, what remains is the text after
                ' System.Exception plus any server trace.
                msExceptionMessage = msExceptionMessage.Substring(msExceptionMessage.IndexOf(":", msExceptionMessage.IndexOf(":") + 1) + 1)
                'Check to see if we can further simplify the message
                Dim iIndex As Integer = msExceptionMessage.IndexOf("   at MinuteTraqWeb.")
                If iIndex < 0 Then iIndex = msExceptionMessage.IndexOf("   at MinuteTraqService.")
                ' Truncates at the first server frame in the trace; the -1 also drops the
                ' character just before that frame.
                If iIndex > 0 Then msExceptionMessage = msExceptionMessage.Substring(0, iIndex - 1).Trim
            End If

            'Check to see if there is an inner web exception and use that instead:
            '"System.Exception: There was an error processing this request."
            If msExceptionMessage.IndexOf("-->") >= 0 Then msExceptionMessage = msExceptionMessage.Substring(msExceptionMessage.IndexOf("-->") + 3).Trim

            'Check for access denied message
            If msExceptionMessage.IndexOf("Access Denied: ") = 0 Then
                ' 15 is the length of the Access Denied prefix with its colon and space; the
                ' getter sets the title only while no friendly message has been chosen.
                msExceptionMessage = msExceptionMessage.Substring(15).Trim()
                If Empty(msFriendlyMessage) Then msFriendlyTitle = "Access Denied"
            End If
            Return msExceptionMessage
        End Get
    End Property

    Public Overrides ReadOnly Property Message As String
        Get
            ' A translated friendly text always wins over the cleaned exception text.
            If Empty(msFriendlyMessage) Then
                Return ExceptionMessage
            Else
                Return msFriendlyMessage
            End If
        End Get
    End Property

    Public ReadOnly Property Title As String
        Get
            Return Me.msFriendlyTitle
        End Get
    End Property

    Public Property Quiet As Boolean
        Get
            Return mfQuiet
        End Get
        Set(value As Boolean)
            mfQuiet = value
        End Set
    End Property

    Public ReadOnly Property ErrorLevel As MTErrorLevel
        Get
            Return miSeverity
        End Get
    End Property

    Public ReadOnly Property ErrorMessageStyle As MsgBoxStyle
        Get
            ' Only Critical gets the critical icon; every other level, Informational included,
            ' shows an exclamation.
            If ErrorLevel = MTErrorLevel.Critical Then
                Return MsgBoxStyle.Critical
            Else
                Return MsgBoxStyle.Exclamation
            End If
        End Get
    End Property

    Public ReadOnly Property ErrorTranslationID As Integer
        Get
            Return miErrorTranslationID
        End Get
    End Property

    Public ReadOnly Property Translated As Boolean
        Get
            Return mfTranslated
        End Get
    End Property

    Private Function LocationFormat(oLocation As StackFrame, fIncludeLineNumber As Boolean) As String
        Try
            ' Placeholder strings are returned instead of exceptions, so the location can still
            ' feed the translation filter and scoring.
            If oLocation Is Nothing Then Return "Location Not Supplied"
            Dim oMethod As System.Reflection.MethodBase = oLocation.GetMethod
            Dim oType As System.Type = oMethod.ReflectedType
            ' Builds type full name, method name and () with the assembly name as the path, and a
            ' line number only when asked for.
            Return LocationFormat(oType.FullName & "." & oMethod.Name & "()",
                                  IifT(Of Integer)(fIncludeLineNumber, oLocation.GetFileLineNumber, 0),
                                  oType.Assembly.GetName.Name)
        Catch ex As Exception
            Return "UNKNOWN ERROR"
        End Try
    End Function
    Private Function LocationFormat(sFullMethodName As String, iLineNumber As Integer, sPath As String) As String
        ' A line number of 0 or less is omitted, for example "QuareTec.Foo.Bar():12 in MyAsm"
        ' versus "QuareTec.Foo.Bar() in MyAsm".
        Return sFullMethodName.Trim & _
            IifT(Of String)(iLineNumber > 0, ":" & iLineNumber, "") & _
            " in " & sPath.Trim
    End Function

    ''' <summary>
    ''' Extracts method, file and line of the first qualifying server frame from a web service error
    ''' message, formatted like a local location.
    ''' </summary>
    Private Function ParseServerException() As String
        Dim sMsg As String = InnerException.Message
        Try
            'Find where our stack trace starts
            Dim iStart As Integer = 0
            Do
                ' Adding 3 steps past the at and its space; frames from the web Util type are
                ' skipped so a helper doesn't become the location, and an unmatched search leaves
                ' -1, making the Substring below throw into the Catch.
                iStart = sMsg.IndexOf("at MinuteTraqWeb", iStart)
                If iStart > -1 Then iStart += 3
            Loop While iStart > -1 AndAlso sMsg.Substring(iStart).StartsWith("MinuteTraqWeb.Util")

            'Find where our stack trace ends
            Dim iEnd As Integer = sMsg.IndexOf("at MinuteTraqWeb", iStart + 1)
            If iEnd = -1 Then iEnd = sMsg.IndexOf("--- End of inner exception stack trace ---")
            If iEnd = -1 Then iEnd = sMsg.Length

            'Now extract the stack trace portion of the message
            Dim sTrace As String = sMsg.Substring(iStart, iEnd - iStart)
            ' The method text runs through the first closing parenthesis.
            Dim sMethod As String = sTrace.Substring(0, sTrace.IndexOf(")") + 1)
            Dim iLineNo As Integer = 0
            Dim iIndex As Integer = sTrace.IndexOf(":line")
            ' Val reads only the leading number after the line marker, so anything after it is
            ' ignored.
            If iIndex <> -1 Then iLineNo = Val(sTrace.Substring(iIndex + ":line".Length).Trim)
            If iIndex = -1 Then iIndex = sTrace.Length
            Dim sFileName As String = sTrace.Substring(sMethod.Length + 3, iIndex - (sMethod.Length + 3))

            Return LocationFormat(sMethod, iLineNo, sFileName)

        Catch
            ' Any parse failure yields the same placeholder used by the frame-based
            ' LocationFormat.
            Return "UNKNOWN ERROR"
        End Try
    End Function
End Class
End Namespace
