''' <summary>
''' Declares a parameterless Action delegate and a generic two-argument overload, both returning
''' nothing.
''' </summary>
Public Delegate Sub Action()
Public Delegate Sub Action(Of T1, T2)(P1 As T1, P2 As T2)
