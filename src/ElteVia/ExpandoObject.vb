''' <summary>
''' Inside ElteVia this name resolves to this empty class, not
''' System.Dynamic.ExpandoObject.
''' </summary>
Public Class ExpandoObject

End Class
