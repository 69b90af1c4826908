''' <summary>
''' Build steps where All is 3, the sum of Word and PDFBuild.
''' </summary>
Public Enum GenerateBuildSteps
    Word = 1
    PDFBuild = 2
    All = 3
End Enum
