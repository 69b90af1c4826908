' Holds the parts of a postal address and renders them as text, either through Format with a
' caller-chosen separator or through the IFormattable pattern route. On that route, GetKeywords
' supplies the name/value pairs that FormatString fills into the pattern. FormatStandard is the
' single-line form, joined with ", ".
Imports System.Text
Imports M2Common

''' <summary>
''' represents a physical location
''' </summary>
Public Class Address
    Implements IFormattable
    Public Property Line1 As String
    Public Property Line2 As String
    Public Property City As String
    Public Property State As String
    Public Property Postal As String
    Public Function FormatStandard() As String
        Return Format(", ", False)
    End Function
    Public Overloads Function Format(Separator As String, cityStateZipOnNewLine As Boolean) As String
        Dim sb As New StringBuilder
        sb.AppendIfNotEmpty(Line1, "", "")
        sb.AppendIfNotEmpty(Line2, Separator, "")
        ' The line break is added only when City or State has text, so a Postal code on its own
        ' stays on the street line.
        If cityStateZipOnNewLine Then
            If City.NotNullOrEmpty OrElse State.NotNullOrEmpty Then sb.AppendLine
        End If
        ' When city, state and zip start a new line, City gets an empty separator, since the break
        ' already divides it from the street lines.
        sb.AppendIfNotEmpty(City, IifT(Of String)(cityStateZipOnNewLine, "", Separator), "")
        sb.AppendIfNotEmpty(State, Separator, "")
        sb.AppendIfNotEmpty(Postal, " ", "")
        Return sb.ToString
    End Function
    Public Overloads Function Format(pattern As String) As String Implements IFormattable.Format
        ' The default pattern uses the Zip keyword, which GetKeywords maps to the same Postal
        ' value as the Postal key.
        If pattern.IsNullOrEmptyOrWhitespace Then pattern = "Line1, Line2" & vbCr & vbLf & "City State, Zip"
        Return Me.FormatString(pattern)
    End Function
    Public Function GetKeywords() As Dictionary(Of String, String) Implements IFormattable.GetKeywords
        Return New Dictionary(Of String, String) From {
        {"Line1", Line1.Ne("")},
        {"Line2", Line2.Ne("")},
        {"City", City.Ne("")},
        {"State", State.Ne("")},
        {"Postal", Postal.Ne("")},
        {"Zip", Postal.Ne("")}
    }
    End Function

End Class
