''' <summary>
''' Byte-backed with no zero member, so a default 0 names no status.
''' </summary>
Public Enum AttachmentReviewStatus As Byte
  Pending = 10
  Final = 100
  Rejected = 110
  Completed = 120
    Approved = 1
    Complete = 2
    None = 3
    Reject = 4
    Reset = 5
    Returned = 6
    Skipped = 7
    Stopped = 8
    Resolved = 9
End Enum
