''' <summary>
''' Renumbering a member breaks its match with the stored LegEventType IDs.
''' </summary>
Friend Enum LegHistoryType As Integer
    'IMPORTANT: These values correspond with IDs in the LegEventType table.
    Workflow = 0
    Meeting = 1
End Enum

Friend Enum LegHistorySubType As Integer
    'IMPORTANT: Names correspond with IDs in the LegEventSubType table.
    Sign = 0
    AttachmentSign = 1
    AttachmentReview = 2
    Review = 3
    Meeting = 4
End Enum
