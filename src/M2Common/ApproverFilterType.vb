''' <summary>
''' This defines the type of filtering for the items that this approver can see could view
''' </summary>
Public Enum ApproverFilterType

	''' <summary>
	''' Only show me my pending items
	''' </summary>
	MyPendingItems = 0

	''' <summary>
	''' Only show me things that I am approved to see and that I can act on.
	''' </summary>
	WaitingForMyApproval

	''' <summary>
	''' Show me all approval steps that these entities are approving for, but only show me the enterprise entities that these approvers could see if they were logged in.
	''' </summary>
	ApprovalFor

	''' <summary>
	''' Only show me my pending skipped steps
	''' </summary>
	MySkippedSteps

End Enum
