''' <summary>
''' Numbers the diagnostic script commands from 0 to 25 with no gaps;
''' IDiagnosticScriptHandler.ExecuteCommand takes one of them with string arguments. Each value is
''' explicit, so reordering members keeps their numbers.
''' </summary>
Friend Enum DiagnosticScriptCommand
    GetAllCommands = 0
    OpenMinutes = 1
    OpenAgenda = 2
    AutoFillFromAgenda = 3
    StartEB = 4
    LaunchConsole = 5
    OutputAnnotsInfo = 6
    SeekFast = 7
    GetEBStartScript = 8
    OutputBudgetInfo = 9
    SearchToday = 10
    StressLoadCache = 11
    EBStress = 12
    LaunchEBTester = 13
    StartEBClient = 14
    StartEBKiosk = 15
    EBStats = 16
    TestRestAPI = 17
    TestIntegration = 18
    CancelMeeting = 19
    OpenOtherDocumentType = 20
    OpenDocument = 21
    OpenDocumentImport = 22
    TestDocumentImport = 23
    AddManySpeakers = 24
    GetSpeakerDiagnostic = 25
End Enum
