Imports M2Common

Public Class NameWithPlural

    Public Property SingleName As String
    Private mPlural As String
    Public Property PluralName As String
        Get
            ' An explicit plural wins; otherwise "s" is appended, so "Minute" gives "Minutes";
            ' with neither name set the result is "".
            If NotNullOrEmpty(mPlural) Then Return mPlural
            If NotNullOrEmpty(SingleName) Then Return SingleName & "s"
            Return String.Empty
        End Get
        Set(ByVal Value As String)
            mPlural = Value
        End Set
    End Property

    ''' <summary>
    ''' for a positive param, returns either "1 name" or "x names" where name is the single name. 
    ''' Only legacy member lvls support 0 (e.g., "all members of x")
    ''' </summary>
    ''' <param name="number"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetNameWithNumber(ByVal number As Integer) As String
        ' Only exactly 1 uses the singular; 0 and negatives use the plural, as in "0 Minutes".
        If number = 1 Then
            Return "1" & " " & Me.SingleName
        Else
            Return number & " " & Me.PluralName
        End If
    End Function

End Class
