''' <summary>
''' Lets a repeater item know whether it is last or second to last.
''' </summary>
Friend Interface IRepeaterItem
  Property IsSecondToLastItem As Boolean
  Property IsLastItem As Boolean
End Interface
