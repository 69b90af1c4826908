' Lookups take 1 and 2, multi-selects 101 and 102. None is zero.
Namespace Enums
    Public Enum OtherDocRefNum
        None = 0
        Lookup1 = 1
        Lookup2 = 2
        MultiSelect1 = 101
        MultiSelect2 = 102
    End Enum
End Namespace
