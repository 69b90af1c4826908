''' <summary>
''' Byte-backed review states 10, 100, 110 and 120; the other names alias these or take 3, 7 and 9.
''' </summary>
Public Enum AttachmentReviewStatus As Byte
  Pending = 10
  Final = 100
  Rejected = 110
  Completed = 120
    Approved = Final
    Complete = Completed
    None = 3
    Reject = Rejected
    Reset = Pending
    Returned = Rejected
    Skipped = 7
    Stopped = Rejected
    Resolved = 9
End Enum
