' Holds a department address as five read-only parts that can be set only through a constructor.
Namespace Models.PresentationModels.DepartmentModels

    Public Class DepartmentAddressModel
        Public ReadOnly Property Address1 As String
        Public ReadOnly Property Address2 As String
        Public ReadOnly Property City As String
        Public ReadOnly Property State As String
        Public ReadOnly Property Postal As String

        ''' <summary>
        ''' Leaves every part Nothing, and being Friend it can be called only within this assembly.
        ''' </summary>
        Friend Sub New()
        End Sub

        Public Sub New(Address1 As String,
                       Address2 As String,
                       City As String,
                       State As String,
                       Postal As String)

            ' The parameters share the properties' names, and VB names ignore case, so Me. is what
            ' sends each assignment to the ReadOnly property rather than to the parameter.
            Me.Address1 = Address1
            Me.Address2 = Address2
            Me.City = City
            Me.State = State
            Me.Postal = Postal
        End Sub
    End Class

End Namespace
