Imports System.ComponentModel.DataAnnotations

Namespace ValidationAttributes

    ''' <summary>
    ''' Declares only a constructor; the workflow's reviewers are checked on the server.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Class Or AttributeTargets.Property)>
    Public Class OneReviewer : Inherits ValidationAttribute

        Public Sub New()
            MyBase.New()
        End Sub

    End Class

    ''' <summary>
    ''' Fails a list of departments that names one department (by ID) more than once. Nothing and
    ''' an empty list pass.
    ''' </summary>
    Public Class DepartmentCollectionUnique : Inherits ValidationAttribute

        Public Sub New()
            MyBase.New()
        End Sub

        Public Overrides Function IsValid(value As Object) As Boolean
            Dim oItems = TryCast(value, IEnumerable(Of MinuteTraqMisc.LookupModels.Lookup))
            If oItems Is Nothing Then Return True
            Dim oIDs = oItems.Where(Function(i) i IsNot Nothing).Select(Function(i) i.ID).ToList()
            Return oIDs.Distinct().Count() = oIDs.Count
        End Function

    End Class

    ''' <summary>
    ''' Declares only a constructor; the departments are looked up on the server.
    ''' </summary>
    Public Class DepartmentCollectionExist : Inherits ValidationAttribute

        Public Sub New()
            MyBase.New()
        End Sub

    End Class

End Namespace
