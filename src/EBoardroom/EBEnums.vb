''' <summary>
''' Members are numbered explicitly. An unnumbered addition takes the previous value plus one and
''' could duplicate an existing number.
''' </summary>
Public Enum EBMessageType

  None = 0
  AcknowledgedOK = 1
  BroadcastMessage = 2
  Ping = 3

  Status = 10
  Authenticate = 11
  Disconnect = 12
  EBoardroomClosed = 13

  MeetingInfo = 20

  VoteStart = 30
  VoteProgress = 31
  VoteSend = 32
  VoteEnd = 33
  VoteEnded = 34
  VoteUpdateMoverAndSeconder = 35
  VoteHistory = 36

  FileList = 40
  FileRequest = 41
  FileStart = 42
  FileSend = 43

  AgendaRefresh = 50
  AgendaUpdate = 51
  AgendaCurrentItem = 52
  AgendaRequestFull = 53

  VideoUpdate = 60

  UsersOnlineList = 61
  StickyNotes = 62
  Annotations = 63
  Attendance = 64

  TimerStart = 70
  TimerPause = 71
  TimerResume = 72
  TimerStop = 73
  TimerUpdate = 74

  SpeakerSignup = 80
  SpeakerQueueRequest = 81
  SpeakerQueue = 82
  SpeakerQueueNext = 83
  SpeakerQueueStop = 84
  SpeakerQueueRemove = 85
  SpeakerQueueReorder = 86

  SpeakerSignupItems = 90

  WinClientVersion = 100

  ''' <summary>
  ''' The names the program (020) sends and handles: the EB server (EBServer), its clients (EBClient,
  ''' the voter, the kiosk, the clerk's minutes) and the tests. Each pair that a sender and a handler
  ''' share stands for the message above of the same job; the last ones have no counterpart above.
  ''' </summary>
  StatusRequest = Status
  Heartbeat = Status
  AuthenticateRequest = Authenticate
  DisconnectRequest = Disconnect
  CreateVoteMessage = VoteStart
  VotePrompt = VoteProgress
  VoteRequestMessage = VoteProgress
  VoteSubmit = VoteSend
  VoteSubmitMessage = VoteSend
  BroadcastVoteEndRequest = VoteEnd
  VoteInfo = VoteUpdateMoverAndSeconder
  VoteRequestResponseMessage = VoteUpdateMoverAndSeconder
  Vote = VoteUpdateMoverAndSeconder
  BroadcastVoteEvent = VoteHistory
  FileListRequest = FileList
  FileResourceListRequest = FileList
  FileTransferChunkRequest = FileRequest
  FileResourceRequest = FileRequest
  FileTransferRequest = FileStart
  FileResourceStart = FileStart
  FileTransferBytes = FileSend
  FileResourceChunk = FileSend
  Outline = AgendaRefresh
  AgendaSendFullResponse = AgendaRefresh
  OutlineMergeToServer = AgendaUpdate
  AgendaSendChangesResponse = AgendaUpdate
  AgendaCurrentItems = AgendaCurrentItem
  AgendaCurrentItemSet = AgendaCurrentItem
  AgendaCurrentItemsUpdate = AgendaCurrentItem
  OutlineRequest = AgendaRequestFull
  AgendaSendFullRequest = AgendaRequestFull
  VideoURLUpdate = VideoUpdate
  ReloadVideoURL = VideoUpdate
  OnlineUsers = UsersOnlineList
  USERLIST_ONLINE_EBV = UsersOnlineList
  GetStickyNotes = StickyNotes
  UserNoteUpdate = StickyNotes
  GetDocumentAnnotations = Annotations
  AttendanceList = Attendance
  TimerStarted = TimerStart
  TimerPaused = TimerPause
  TimerRestart = TimerResume
  TimerResumed = TimerResume
  TimerStopped = TimerStop
  TimerInfo = TimerUpdate
  SpeakerSignupRequest = SpeakerSignup
  SpeakerQueueAdd = SpeakerQueueRequest
  SpeakerQueueAddRequest = SpeakerQueueRequest
  Client_OptionalSpeakerAdd_Request = SpeakerQueueRequest
  SpeakerQueueStatusUpdate = SpeakerQueue
  SpeakerQueueUpdate = SpeakerQueue
  SpeakerQueueSync = SpeakerQueue
  SpeakerQueueNextSpeaker = SpeakerQueueNext
  Client_AdvanceSpeakerQueue_Request = SpeakerQueueNext
  SpeakerQueueStopSpeaking = SpeakerQueueStop
  Client_StopSpeakerQueue_Request = SpeakerQueueStop
  Client_SpeakerRemove_Request = SpeakerQueueRemove
  SpeakerQueueReorderRequest = SpeakerQueueReorder
  Client_SpeakerQueue_ReorderRequest = SpeakerQueueReorder
  SpeakerSignupItemRequest = SpeakerSignupItems
  VersionInfo = WinClientVersion
  VersionRequest = WinClientVersion

  DeAuthenticate = 14
  VoteHistoryUpdate = 37
  SpeakerQueueAction = 87
  SpeakerQueueItemRequest = 88
  TreeChanged = 91
  UpdateLogo = 101
  LogText = 110
  ExceptionText = 111

End Enum

Public Enum EBConnectionMode As Integer

  Client
  Server

End Enum

''' <summary>
''' Unnumbered, so values are 0 to 4 in declaration order. Reordering members changes their values.
''' </summary>
Public Enum EBConnectionStatus As Integer

  Connected
  Authenticated
  Offline
  Closing
  Closed

  ''' <summary>
  ''' The names the program (020) also reads for Authenticated.
  ''' </summary>
  Authorized = Authenticated
  LoggedIn = Authenticated

End Enum

''' <summary>
''' NoVote is 0, the default of Byte, so an unset field reads as NoVote.
''' </summary>
Public Enum EBVote As Byte

  NoVote = 0
  ''' <summary>
  ''' No vote cast yet: the same value as NoVote.
  ''' </summary>
  Undefined = NoVote
  Yes = 1
  No = 2
  Abstain = 3
  ''' <summary>
  ''' Has voted; the choice is not known here (the user who starts a vote on the server).
  ''' </summary>
  Voted = 4

End Enum

''' <summary>
''' Mover is 1 and Seconder 2 here, while vote rows in VoteMapping use role IDs 10 and 20, so the
''' two cannot be cast into each other.
''' </summary>
Public Enum EBVoterRole As Byte

  Voter = 0
  Mover = 1
  Seconder = 2

End Enum

Public Enum EBAuthenticated

  Unauthenticated
  Valid
  Invalid

  ''' <summary>
  ''' The names the program (020) reads for the same three states.
  ''' </summary>
  Pending = Unauthenticated
  Yes = Valid
  No = Invalid

End Enum

''' <summary>
''' Values are powers of two so they combine. For example, Compressed Or Encrypted is 3.
''' </summary>
<Flags()> _
Public Enum MessageFlags

  Compressed = 1
  Encrypted = 2
  Binary = 4

End Enum
