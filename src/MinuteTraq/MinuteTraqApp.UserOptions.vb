' Keeps the program's per-user options in a case-insensitive dictionary from name to text, which
' LoadOptions fills from UserOptions.xml in the user data folder and SaveUserOptions writes back
' in full. The class also holds path and version helpers and one field per open window. Values are
' stored as invariant-culture text and parsed again on each read by the typed getters. A getter
' falls back to its default when a name is absent or its text does not parse. Typed property
' setters change only the dictionary, while SetUserOption and SetUserSetting also save at once.
Imports System.IO
Imports System.Xml.Linq

''' <summary>
''' The program's own settings and the windows it keeps open: the user's options (saved per
''' Windows user in the user data folder), the program's version and paths, and the fields that
''' hold the open forms.
''' </summary>
Partial Public Class MinuteTraqApp

#Region "Open forms"
    ''' <summary>
    ''' Each field holds a reference to one window of its type, and each starts as Nothing.
    ''' </summary>
    Public Loading As frmLoading
    Public EditWordDocument As frmEditWordDocument
    ''' <summary>
    ''' Friend rather than Public, so only this assembly and the MinuteTraq.Tests assembly named in
    ''' AssemblyInfo can reach it.
    ''' </summary>
    Friend ResolutionList As frmResolutionList
    Public MeetingList As frmMeetingList
    Public OrgGroupType As frmOrgGroupType
    Public VoteResult As frmVoteResults
    ''' <summary>The media window that Form_Closed forgets (no such window is built).</summary>
    Public Media As Form
    Public MediaEncoder As frmMediaEncoder
    Public MediaEvent As frmMediaEvent
    Public MeetingLocation As frmMeetingLocation
    Public AccelaAutomationImport As frmAccelaAutomationImport
    Public BulkImport As frmBulkImport
    Public CommunicationType As frmCommunicationType
    Public CommunicationTypeList As frmCommunicationTypeList
    Public ContentFileList As frmContentFileList
    Public ContentFiles As frmContentFile
    Public Dashboard As frmDashboard
    Public DepartmentList As frmDepartmentList
    Public DiagnosticConsole As frmDiagnosticConsole
    Public DistributionList As frmDistributionList
    Public DistributionListList As frmDistributionListList
    Public DocumentImport As frmDocumentImport
    Public DocumentList As frmDocumentList
    Public DocumentType As frmDocumentType
    Public DocumentTypeList As frmDocumentTypeList
    Public FunctionalCategory As frmFunctionalCategory
    Public FunctionalCategoryList As frmFunctionalCategoryList
    Public LegalNoticeList As frmLegalNoticeList
    Public LegalNoticeType As frmLegalNoticeType
    Public LegalNoticeTypeList As frmLegalNoticeTypeList
    Public LegiFileTypeList As frmLegiFileTypeList
    Public MediaEncoderList As frmMediaEncoderList
    Public MediaEventList As frmMediaEventList
    Public MediaEventType As frmMediaEventType
    Public MediaEventTypeList As frmMediaEventTypeList
    Public MediaList As frmMediaList
    Public MediaVaultRouting As frmMediaVaultRouting
    Public MeetingLocationList As frmMeetingLocationList
    Public MeetingType As frmMeetingType
    Public MeetingTypeList As frmMeetingTypeList
    Public MinutesList As frmMinutesList
    Public OrgGroupTypeList As frmOrgGroupTypeList
    Public PDFPrintJobList As frmPDFPrintJobList
    Public Planner As frmPlanner
    Public Project As frmProject
    Public ProjectList As frmProjectList
    Public PublicHearingList As frmPublicHearingList
    Public Recipient As frmRecipient
    Public RecipientList As frmRecipientList
    Public ResolutionCategory As frmResolutionCategory
    Public ResolutionCategoryList As frmResolutionCategoryList
    Public ResolutionSaveReason As frmResolutionSaveReason
    Public ResolutionSaveReasonList As frmResolutionSaveReasonList
    Public SavedView As frmSavedView
    Public SavedViewList As frmSavedViewList
    Public TagList As frmTagList
    Public TaidenConfig As frmTaidenConfig
    Public TaidenConfigList As frmTaidenConfigList
    Public TaskList As frmTaskList
    Public TemplateList As frmTemplateList
    Public TemplateSet As frmTemplateSet
    Public TemplateSetList As frmTemplateSetList
    Public TerminologyList As frmTerminology
    Public UserAccountList As frmUserAccountList
    Public VotePassBasis As frmVotePassBasis
    Public VotePassBasisList As frmVotePassBasisList
    Public VoteTerms As frmVoteList
    Public WorkflowDesigner As frmWorkflowDesigner
#End Region

#Region "Program"
    ''' <summary>
    ''' The version of this build; CheckProgramIntegrity compares it with M2Common's.
    ''' </summary>
    Public Shared ReadOnly Property ClientVersion() As System.Version
        Get
            ' Read from whichever assembly defines MinuteTraqApp, so it gives that assembly's
            ' stamped version.
            Return GetType(MinuteTraqApp).Assembly.GetName().Version
        End Get
    End Property

    ''' <summary>
    ''' On when the program is started with the -ExpertMode switch.
    ''' </summary>
    Public Shared ReadOnly Property ExpertMode() As Boolean
        Get
            ' The command line is scanned again on every read, and its first argument is the
            ' program path. The match ignores letter case but is otherwise exact, so -expertmode
            ' counts while /ExpertMode or -ExpertMode:1 do not.
            Return Environment.GetCommandLineArgs().Any(Function(a) String.Equals(a, "-ExpertMode", StringComparison.OrdinalIgnoreCase))
        End Get
    End Property

    ''' <summary>
    ''' The folder that keeps this Windows user's files of the program (options, boardroom
    ''' settings); created when missing.
    ''' </summary>
    Public Shared ReadOnly Property PathUserDataFolder() As String
        Get
            ' The folder lies in the current Windows user's roaming application-data folder.
            Dim sPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "MinuteTraq")
            ' Every read checks for the folder and creates it, so any path built on this one, such
            ' as the options file or the boardroom address file, can be written without a separate
            ' setup step.
            If Not Directory.Exists(sPath) Then Directory.CreateDirectory(sPath)
            Return sPath
        End Get
    End Property

    Public Shared ReadOnly Property PathDebugLog() As String
        Get
            ' Unlike the user data folder, the DebugLog folder under the temp path is not created
            ' here.
            Return Path.Combine(Path.GetTempPath(), "MinuteTraq", "DebugLog", "DebugLog.txt")
        End Get
    End Property

    ''' <summary>
    ''' The saved addresses of boardroom servers, one a line (see UpdateEBServerIPFile).
    ''' </summary>
    Public Shared ReadOnly Property PathEBServerConnectionIPsFile() As String
        Get
            Return Path.Combine(PathUserDataFolder, "EBServerConnectionIPs.txt")
        End Get
    End Property

    Private Shared ReadOnly Property PathUserOptions() As String
        Get
            ' LoadOptions reads this file and SaveUserOptions overwrites it; the path is private,
            ' so other code reaches the file only through those methods.
            Return Path.Combine(PathUserDataFolder, "UserOptions.xml")
        End Get
    End Property

    Public ReadOnly Property Terminology() As M2Common.TerminologyHelper
        Get
            ' Nothing is cached: each read goes back to M2Common.Main.Master, so it returns
            ' whatever helper that object holds at the time.
            Return M2Common.Main.Master.Terminology
        End Get
    End Property
#End Region

#Region "User options"
    ''' <summary>
    ''' The comparer makes DebugMode and debugmode one entry. A file holding both spellings
    ''' therefore loads as a single option, and the later element wins.
    ''' </summary>
    Private moUserOptions As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>
    ''' Reads the user's options saved by SaveUserOptions; none saved leaves the defaults.
    ''' </summary>
    Public Sub LoadOptions()
        ' The dictionary is cleared first, so an option no longer in the file does not linger from
        ' an earlier load. If the file fails to parse, nothing is read and every property returns
        ' its default.
        moUserOptions.Clear()
        Try
            If File.Exists(PathUserOptions) Then
                For Each el As XElement In XDocument.Load(PathUserOptions).Root.Elements("Option")
                    ' The Name attribute is the key and the element text is the value, so a
                    ' repeated name keeps its last value. An Option without Name throws, which
                    ' ends the loop but keeps the options read before it.
                    moUserOptions(el.Attribute("Name").Value) = el.Value
                Next
            End If
        Catch ex As Exception
            ' Errors are logged rather than raised, so the caller carries on with whatever was
            ' read.
            M2Common.ExUtil.ExLog(ex)
        End Try
    End Sub

    Public Sub SaveUserOptions()
        Try
            ' Builds a UserOptions root with one Option element per entry, holding the name as an
            ' attribute and the value as text. This is the layout LoadOptions reads.
            Dim doc As New XDocument(New XElement("UserOptions", moUserOptions.Select(Function(kv) New XElement("Option", New XAttribute("Name", kv.Key), kv.Value))))
            ' Replaces the whole file each time. A failure is logged, and the in-memory options
            ' stay as they are.
            doc.Save(PathUserOptions)
        Catch ex As Exception
            M2Common.ExUtil.ExLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the user's options (as SaveUserOptions).
    ''' </summary>
    Public Sub SaveOptions()
        SaveUserOptions()
    End Sub

    Public Sub SetUserOption(ByVal Name As String, ByVal Value As Object)
        ' Uses the same conversion as PutOption: Nothing becomes an empty string, which the typed
        ' getters treat as unset, and numbers are written in invariant culture so they parse back
        ' under any locale. Unlike PutOption, it writes the file at once.
        moUserOptions(Name) = If(Value Is Nothing, String.Empty, Convert.ToString(Value, Globalization.CultureInfo.InvariantCulture))
        SaveUserOptions()
    End Sub

    ''' <summary>
    ''' A user option by name, read as the type of DefaultValue; DefaultValue when the user never
    ''' stored the option (or it does not read as that type).
    ''' </summary>
    Public Function GetUserSetting(ByVal Name As String, ByVal DefaultValue As Object) As Object
        Dim s As String = Nothing
        ' When the name is absent, s stays Nothing and DefaultValue is returned. With no
        ' DefaultValue there is no type to convert to, so the stored text comes back as a String,
        ' or Nothing if unset.
        If Not moUserOptions.TryGetValue(Name, s) OrElse DefaultValue Is Nothing Then Return If(s, DefaultValue)
        Try
            ' For example, stored "42" with DefaultValue 0 returns the Integer 42, and stored
            ' "True" with DefaultValue False returns True.
            Return Convert.ChangeType(s, DefaultValue.GetType, Globalization.CultureInfo.InvariantCulture)
        Catch ex As FormatException
            Return DefaultValue
        End Try
    End Function

    ''' <summary>Stores a user option by name (as SetUserOption).</summary>
    Public Sub SetUserSetting(ByVal Name As String, ByVal Value As Object)
        SetUserOption(Name, Value)
    End Sub

    Private Function GetOption(ByVal Name As String, ByVal DefaultValue As String) As String
        Dim s As String = Nothing
        ' An existing entry wins even when it is empty, so an option set to Nothing reads back
        ' here as an empty string rather than the default.
        If moUserOptions.TryGetValue(Name, s) Then Return s
        Return DefaultValue
    End Function

    Private Function GetOptionInt(ByVal Name As String, ByVal DefaultValue As Integer) As Integer
        Dim i As Integer
        ' A missing name passes Nothing, which TryParse rejects just as it rejects empty or
        ' non-numeric text, so DefaultValue is returned. Surrounding spaces and a leading sign are
        ' accepted: " -3 " reads as -3, but "3.0" does not parse.
        If Integer.TryParse(GetOption(Name, Nothing), Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, i) Then Return i
        Return DefaultValue
    End Function

    Private Function GetOptionBool(ByVal Name As String, ByVal DefaultValue As Boolean) As Boolean
        Dim f As Boolean
        ' Boolean.TryParse accepts True or False in any letter case with surrounding spaces.
        ' Anything else, including 1 or 0, gives DefaultValue.
        If Boolean.TryParse(GetOption(Name, Nothing), f) Then Return f
        Return DefaultValue
    End Function

    Private Sub PutOption(ByVal Name As String, ByVal Value As Object)
        ' Only the dictionary changes here. Every typed property setter below comes through this
        ' method, so its change reaches the file only when SaveOptions or SaveUserOptions runs
        ' afterwards.
        moUserOptions(Name) = If(Value Is Nothing, String.Empty, Convert.ToString(Value, Globalization.CultureInfo.InvariantCulture))
    End Sub

    Public Property AgencyLogoPath() As String
        Get
            Return GetOption("AgencyLogoPath", String.Empty)
        End Get
        Set(ByVal value As String)
            PutOption("AgencyLogoPath", value)
        End Set
    End Property

    Public Property ArchiveCDDirectory() As String
        Get
            ' The default is worked out on each read and never stored, so it follows the current
            ' temp path, and the folder is not created here.
            Return GetOption("ArchiveCDDirectory", Path.Combine(Path.GetTempPath(), "MinuteTraq", "ArchiveCD"))
        End Get
        Set(ByVal value As String)
            PutOption("ArchiveCDDirectory", value)
        End Set
    End Property

    Public Property AudioFeedbackEnabled() As Boolean
        Get
            ' This flag and AutoBackupEnabled default to True, so an unset or unparsable value
            ' turns them on.
            Return GetOptionBool("AudioFeedbackEnabled", True)
        End Get
        Set(ByVal value As Boolean)
            PutOption("AudioFeedbackEnabled", value)
        End Set
    End Property

    Public Property AutoBackupEnabled() As Boolean
        Get
            Return GetOptionBool("AutoBackupEnabled", True)
        End Get
        Set(ByVal value As Boolean)
            PutOption("AutoBackupEnabled", value)
        End Set
    End Property

    Public Property AutoUpdateRunAsUserName() As String
        Get
            Return GetOption("AutoUpdateRunAsUserName", String.Empty)
        End Get
        Set(ByVal value As String)
            PutOption("AutoUpdateRunAsUserName", value)
        End Set
    End Property

    ''' <summary>
    ''' The account the updater runs as: the user name as entered (DOMAIN\user or user).
    ''' </summary>
    Public ReadOnly Property AutoUpdateRunAsDomainUser() As String
        Get
            ' The stored name is returned unchanged; no domain part is split off or added.
            Return AutoUpdateRunAsUserName
        End Get
    End Property

    Public Property AutoUpdateRunAsPassword() As String
        Get
            Return GetOption("AutoUpdateRunAsPassword", String.Empty)
        End Get
        Set(ByVal value As String)
            PutOption("AutoUpdateRunAsPassword", value)
        End Set
    End Property

    Public Property DashboardDateFilter() As Integer
        Get
            ' For example, no entry or a stored "week" gives 1, while a stored "3" gives 3.
            Return GetOptionInt("DashboardDateFilter", 1)
        End Get
        Set(ByVal value As Integer)
            PutOption("DashboardDateFilter", value)
        End Set
    End Property

    Public Property DashboardIncludeSkippedItems() As Boolean
        Get
            Return GetOptionBool("DashboardIncludeSkippedItems", False)
        End Get
        Set(ByVal value As Boolean)
            PutOption("DashboardIncludeSkippedItems", value)
        End Set
    End Property

    Public Property DebugMode() As Boolean
        Get
            Return GetOptionBool("DebugMode", False)
        End Get
        Set(ByVal value As Boolean)
            PutOption("DebugMode", value)
        End Set
    End Property

    Public Property EditOptionDisableProperCasing() As Boolean
        Get
            Return GetOptionBool("EditOptionDisableProperCasing", False)
        End Get
        Set(ByVal value As Boolean)
            PutOption("EditOptionDisableProperCasing", value)
        End Set
    End Property

    Public Property EncoderLocalStartInfo() As String
        Get
            Return GetOption("EncoderLocalStartInfo", String.Empty)
        End Get
        Set(ByVal value As String)
            PutOption("EncoderLocalStartInfo", value)
        End Set
    End Property

    Public Property LastSelectedMediaEncoderID() As Integer
        Get
            ' An unset or unparsable ID reads as 0.
            Return GetOptionInt("LastSelectedMediaEncoderID", 0)
        End Get
        Set(ByVal value As Integer)
            PutOption("LastSelectedMediaEncoderID", value)
        End Set
    End Property

    Public Property LetterWizardSplitWidth() As Integer
        Get
            Return GetOptionInt("LetterWizardSplitWidth", 0)
        End Get
        Set(ByVal value As Integer)
            PutOption("LetterWizardSplitWidth", value)
        End Set
    End Property

    Public Property LogThreading() As Boolean
        Get
            Return GetOptionBool("LogThreading", False)
        End Get
        Set(ByVal value As Boolean)
            PutOption("LogThreading", value)
        End Set
    End Property

    Public Property AgendaWizardLastMeeting() As Integer
        Get
            Return GetOptionInt("AgendaWizardLastMeeting", 0)
        End Get
        Set(ByVal value As Integer)
            PutOption("AgendaWizardLastMeeting", value)
        End Set
    End Property

    Public Property MinutesMakerLastMeeting() As Integer
        Get
            Return GetOptionInt("MinutesMakerLastMeeting", 0)
        End Get
        Set(ByVal value As Integer)
            PutOption("MinutesMakerLastMeeting", value)
        End Set
    End Property

    Public Property MinutesMakerSplitHeight() As Integer
        Get
            Return GetOptionInt("MinutesMakerSplitHeight", 0)
        End Get
        Set(ByVal value As Integer)
            PutOption("MinutesMakerSplitHeight", value)
        End Set
    End Property

    Public Property MinutesMakerSplitWidth() As Integer
        Get
            Return GetOptionInt("MinutesMakerSplitWidth", 0)
        End Get
        Set(ByVal value As Integer)
            PutOption("MinutesMakerSplitWidth", value)
        End Set
    End Property

    Public Property MinutesMakerViewFullTitle() As Boolean
        Get
            Return GetOptionBool("MinutesMakerViewFullTitle", False)
        End Get
        Set(ByVal value As Boolean)
            PutOption("MinutesMakerViewFullTitle", value)
        End Set
    End Property

    Public Property MinutesMakerViewWrapTitle() As Boolean
        Get
            Return GetOptionBool("MinutesMakerViewWrapTitle", False)
        End Get
        Set(ByVal value As Boolean)
            PutOption("MinutesMakerViewWrapTitle", value)
        End Set
    End Property

    Public Property MRUMaxCount() As Integer
        Get
            ' The value is not range-checked, so a stored 0 or negative number is returned as it
            ' is.
            Return GetOptionInt("MRUMaxCount", 10)
        End Get
        Set(ByVal value As Integer)
            PutOption("MRUMaxCount", value)
        End Set
    End Property

    Public Property PDFPrintManagerEnabled() As Boolean
        Get
            Return GetOptionBool("PDFPrintManagerEnabled", False)
        End Get
        Set(ByVal value As Boolean)
            PutOption("PDFPrintManagerEnabled", value)
        End Set
    End Property

    Public Property PDFPrintingAlwaysProcessPDFs() As Boolean
        Get
            Return GetOptionBool("PDFPrintingAlwaysProcessPDFs", False)
        End Get
        Set(ByVal value As Boolean)
            PutOption("PDFPrintingAlwaysProcessPDFs", value)
        End Set
    End Property

    Public Property PlannerCriticalDays() As Integer
        Get
            ' Read on its own: nothing here keeps this value below PlannerWarningDays, whose
            ' default is 7.
            Return GetOptionInt("PlannerCriticalDays", 2)
        End Get
        Set(ByVal value As Integer)
            PutOption("PlannerCriticalDays", value)
        End Set
    End Property

    Public Property PlannerWarningDays() As Integer
        Get
            Return GetOptionInt("PlannerWarningDays", 7)
        End Get
        Set(ByVal value As Integer)
            PutOption("PlannerWarningDays", value)
        End Set
    End Property

    Public Property WorkFileRetention() As Integer
        Get
            ' An unset or unparsable value reads as 30.
            Return GetOptionInt("WorkFileRetention", 30)
        End Get
        Set(ByVal value As Integer)
            ' As with the other setters, for example 45 is stored as the text "45" and reaches
            ' UserOptions.xml only on the next save.
            PutOption("WorkFileRetention", value)
        End Set
    End Property
#End Region

End Class
