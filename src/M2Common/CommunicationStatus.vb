''' <summary>
''' Communication status codes, numbered 10, 50 and 110 with wide gaps between them.
''' </summary>
Public Enum CommunicationStatus
  NewCommunication = 10
  Scheduled = 50
  Announced = 110
End Enum
