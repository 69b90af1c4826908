''' <summary>
''' Agenda status codes 10, 20, 30 and 40, in steps of ten.
''' </summary>
Public Enum AgendaStatus
  Draft = 10
  Generated = 20
  Published = 30
  Finalized = 40
End Enum
