''' <summary>
''' The fields of frmLegiFileType that its code uses and no piece declares: its records and views,
''' and the flags of how it was opened.
''' </summary>
Partial Public Class frmLegiFileType

    Private mDateFields As List(Of CustomFieldControls)
    Private mDepartmentFields As List(Of CustomFieldControls)
    Private mLookupFields As List(Of CustomFieldControls)
    Private mMultiSelectFields As List(Of CustomFieldControls)
    Private mTextFields As List(Of CustomFieldControls)
    Private mUserFields As List(Of CustomFieldControls)

    ''' <summary>The designer's controls; the constructor for a type added on the fly starts here.</summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
