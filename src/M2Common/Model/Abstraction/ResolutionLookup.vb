' Lookup subclass with no members of its own; only its type differs.
Namespace Model.Abstraction
	Public Class ResolutionLookup
		Inherits Lookup
	End Class
End Namespace
