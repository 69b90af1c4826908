''' <summary>
''' The fields of frmLetters that its code uses and no piece declares: its records and views,
''' and the flags of how it was opened.
''' </summary>
Partial Public Class frmLetters

    Private mfQuietClose As Boolean
    Private moCurrentLetter As M2Common.DB_1_0.LetterRow
    Private moLegalNotices As Infragistics.Win.UltraWinTree.UltraTreeNode
    Private moLetters As Infragistics.Win.UltraWinTree.UltraTreeNode
    Private moNewLegalNoticeLetterSelectedChoice As New Dictionary(Of Integer, MsgBoxResult)
    Private moResolutions As Infragistics.Win.UltraWinTree.UltraTreeNode
    Private msCurrentLegiFileTypeName As String

End Class
