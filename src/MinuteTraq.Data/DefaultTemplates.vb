''' <summary>
''' Built-in template codes grouped by tens. Resolution printouts are 15 to 17 and inserts 20 to 23.
''' Headers, headings, sheets and the index run from 30 to 130, and CallToOrder stands alone at 500.
''' No member is 0, so a default value matches no template.
''' </summary>
Public Enum DefaultTemplates
  ResolutionPrintoutSimple = 15
  ResolutionPrintoutDetailed = 16
  ResolutionPrintoutExecutive = 17

  ResolutionInsertLong = 20
  ResolutionInsertSimple = 21
  ResolutionInsertFullPage = 22
  ResolutionInsertExecutive = 23

  AgendaHeader = 30
  MinutesHeader = 40

  HeaderLetter = 50
  SignOffSheet = 55

  MinutesIndex = 60

  LegalNoticeHeading = 75

  CommunicationHeading = 90

  PublicHearingHeadingDetailed = 95
  PublicHearingHeadingSimple = 96


  SectionHeading = 100
  MinutesAcceptanceHeading = 105

  StatementHeading = 110
  MotionHeading = 115

  RollCallHeading = 120
  RollCallWithIntro = 121

  ConsentAgenda = 130

  CallToOrder = 500
End Enum
