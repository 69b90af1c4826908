''' <summary>
''' No member is 0, so a default value names neither letter type.
''' </summary>
Public Enum LetterType
  ''' <summary>
  ''' Indicates the letter is to communicate a resolution to those subscribing to
  ''' that resolution's notification list.
  ''' </summary>
  ResolutionLetter = 10

  ''' <summary>
  ''' Indicates the letter is to communicate a legal notice to those subscribing to
  ''' the small pool of legal notice recipients.
  ''' </summary>
  LegalNoticeLetter = 20
  ''' <summary>The Letter Factory's name of a resolution letter (the letter that names a file).</summary>
  Official = ResolutionLetter
End Enum
