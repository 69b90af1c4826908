''' <summary>
''' Attribute, allowed only on properties, that attaches a term name and a description given at
''' construction.
''' </summary>
<AttributeUsage(AttributeTargets.Property)>
Friend Class TerminologyAttribute
    Inherits System.Attribute
    Public TermName As String
    Public Description As String
    Public Sub New(sTerm As String, sDescription As String)
        TermName = sTerm
        Description = sDescription
    End Sub
End Class
