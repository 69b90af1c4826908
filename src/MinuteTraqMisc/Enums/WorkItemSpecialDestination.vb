' Explicit values 0 to 17 follow declaration order, with None as the zero default.
' CustomFieldCommittee through CustomFieldMultiselect2 take 11 to 17, so a new member needs 18 or
' above.
Namespace Enums
    Public Enum WorkItemSpecialDestination
        None = 0
        Sponsors = 1
        Initiator = 2
        TargetMeeting = 3
        User1 = 4
        User2 = 5
        Dept1 = 6
        Dept2 = 7
        OriginatingDepartment = 8
        NextPendingItemWithSameIntendedApprover = 9
        ActionInitiator = 10
        CustomFieldCommittee = 11
        CustomFieldLookup1 = 12
        CustomFieldLookup2 = 13
        CustomFieldLookup3 = 14
        CustomFieldLookup4 = 15
        CustomFieldMultiselect1 = 16
        CustomFieldMultiselect2 = 17
    End Enum
End Namespace
