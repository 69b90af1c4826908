' Only two values, 10 and 20. No member is zero.
Namespace Enums
    Public Enum PDFBookmarkExpand
        Outline = 10
        Appendix = 20
    End Enum
End Namespace
