''' <summary>
''' Asked of the clerk when the e-Boardroom starts: the meeting's boardroom rules, which
''' EBSettings reads from the check boxes. Start closes with OK.
''' </summary>
Public Class frmEBStart

End Class
