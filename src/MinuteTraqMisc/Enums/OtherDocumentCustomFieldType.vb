' Fifteen field kinds numbered 0 to 14 in declaration order, so Text1 is the zero default.
Namespace Enums
    Public Enum OtherDocumentCustomFieldType
        Text1 = 0
        Text2 = 1
        Text3 = 2
        Lookup1 = 3
        Lookup2 = 4
        MultiSelect1 = 5
        MultiSelect2 = 6
        Department = 7
        User = 8
        Num1 = 9
        Num2 = 10
        Date1 = 11
        Date2 = 12
        Memo1 = 13
        Memo2 = 14
    End Enum
End Namespace
