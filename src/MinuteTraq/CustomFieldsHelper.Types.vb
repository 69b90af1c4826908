Partial Public Class CustomFieldsHelper

    ''' <summary>
    ''' How many reference text fields (RefText1, RefText2 ...) a record kind carries; the settings
    ''' form passes it as the number of fields. User accounts and departments have five.
    ''' </summary>
    Public Enum TextFieldTypeEnum
        ShortText = 3
        MediumText = 5
        LongText = 10
    End Enum

    ''' <summary>
    ''' A department's (meeting group's) reference text fields for merging, as
    ''' Word_MergeDepartmentCustomFields makes them: five RefText fields, the department name as
    ''' the default value.
    ''' </summary>
    Public Sub New(ByVal oDepartment As M2Common.DB_1_0.DepartmentRow)
        Me.New(oDepartment, TextFieldTypeEnum.MediumText, "RefText", Main.Data.Cache.Util.GetDepartmentName(oDepartment.DepartmentID, ""))
    End Sub

End Class
