' A module whose one function returns the object being validated from a ValidationContext.
Imports System.ComponentModel.DataAnnotations
Imports MinuteTraqMisc35
Public Module ValidationContextExtensions

    ''' <summary>
    ''' Without the Extension attribute this is an ordinary module function, called as
    ''' ObjectInstance(context).
    ''' </summary>
    Function ObjectInstance(obj As ValidationContext) As Object
        Return obj.ObjectInstance
    End Function

End Module
