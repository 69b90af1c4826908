''' <summary>
''' The fields of frmUserAccount that its code uses and no piece declares: its records and views,
''' and the flags of how it was opened.
''' </summary>
Partial Public Class frmUserAccount

    Private mfAdminMode As Boolean
    Private mfOnTheFly As Boolean
    Private mfQuietClose As Boolean
    Private miRecordID As Integer
    Private moCustomFieldsHelper As CustomFieldsHelper
    Private moPortrait As M2Common.DB_1_0.ContentFileRow
    Private moSignature As M2Common.DB_1_0.ContentFileRow

    ''' <summary>The components the designer's tool managers register with.</summary>
    Private components As System.ComponentModel.IContainer

End Class
