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

End Class
