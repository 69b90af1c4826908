' Declares a delegate mapping a source DataRow and previous value to a new value.
Imports System.Data

Friend Delegate Function ValueTransformer(ByVal oSourceRow As DataRow, ByVal oPreviousValue As Object) As Object
