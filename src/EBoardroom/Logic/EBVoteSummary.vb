' Holds one vote tally: the count of yes, no and abstain choices.
Namespace Logic

Public Structure EBVoteSummary

  Public Yes As Integer

  Public No As Integer

  Public Abstain As Integer

End Structure

End Namespace
