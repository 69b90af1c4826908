Imports System
Imports System.Linq
Imports System.Reflection
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports M2Common.Util

Namespace Utilities
''' <summary>
''' This utility class is designed to make getting the description of an enumerated type easier.
''' </summary>
''' <remarks>
'''  To use, decorate your enumerated types with a Description attribute, e.g.   <code>
'''    Public Enum Test
'''       &lt;Description("Full 1st Party")&gt;
'''       Corp
'''       &lt;Description("1st Party Lite")&gt;
'''       Gov
'''    End Enum
'''  </code>
''' Call this function using EnumUtility.GetEnumDescription(Test.Corp) .
''' </remarks>
Public Class EnumUtility
    ''' <summary>
    ''' Create an Enum object from a description of an enumerated type
    ''' </summary>
    ''' <typeparam name="T">The enumerated type</typeparam>
    ''' <param name="Description">The description of the enumerated type to find</param>
    ''' <returns>The instance of the enumerated type found.  If not found, a null object</returns>
    Public Shared Function GetEnumValueFromDescription(Of T As {Structure, IConvertible})(Description As String) As T?
        Dim enumType As Type = GetType(T)
        Dim result As Object = GetEnumValueFromDescription(Description, enumType)
        ' Nothing when no field carries a matching description.
        If (result Is Nothing) Then Return Nothing
        Return DirectCast(result, T)
    End Function
    Public Shared Function GetEnumValueFromDescription(Description As String, T As Type) As Object
        ' Only enum types are accepted.
        If Not (T.IsEnum) Then Throw New ArgumentException()
        ' Loop through the fields of the resulting enum type
        ' Once we've found one matching the description, return its constant value
        Dim DesResult As Reflection.FieldInfo() = T.GetFields()
        ' The match is exact and case-sensitive. SingleOrDefault throws if two fields share the
        ' same description. Fields without a Description attribute, including value__, yield no
        ' rows.
        Dim FoundItem = (From f In DesResult
                         From a In f.GetCustomAttributes(GetType(DescriptionAttribute), False)
                         Select New With {.Field = f, .Att = a}).SingleOrDefault(Function(item1) (CType(item1.Att, DescriptionAttribute).Description = Description))
        If (FoundItem Is Nothing) Then Return Nothing

        ' Parses the numeric text of the matching constant, not the field name.
        Return [Enum].Parse(T, CStr(FoundItem.Field.GetRawConstantValue))
    End Function

    ''' <summary>
    ''' Read the Description attribute (if any) from an enumerated type
    ''' </summary>
    ''' <typeparam name="TEnum">The enumerated type</typeparam>
    ''' <param name="Value">The instance of the enumerated type</param>
    ''' <returns>If found, the description of the instance given.  Otherwise, the Enum ToString function.</returns>
    ''' <remarks>If no associated description is found, this function postprocesses the Enum ToString result</remarks>
    Public Shared Function GetEnumDescription(Of TEnum)(Value As TEnum) As String
        ' For a plain enum this is never true. Only an empty Nullable gives None here.
        If Value Is Nothing Then Return "None"

        ' Combined flags or undefined numbers have no field of that name, so they fall through to
        ' None.
        Dim fi As FieldInfo = Value.GetType().GetField(Value.ToString())

        If fi Is Nothing Then Return "None"
        Dim attributes As DescriptionAttribute() = TryCast(fi.GetCustomAttributes(GetType(DescriptionAttribute), False), DescriptionAttribute())
        ' Only the first attribute is used. Without one, MarkdownFile becomes "Markdown file", but
        ' a name with no lowercase-uppercase pair stays as it is.
        Return If((attributes IsNot Nothing AndAlso attributes.Length > 0), attributes(0).Description, Regex.Replace(Value.ToString, "[a-z][A-Z]", Function(m) m.Value(0) & " " & Char.ToLower(m.Value(1)), RegexOptions.Compiled))
    End Function

    ''' <summary>
    ''' Read the Description attribute (if any) from an enumerated type
    ''' </summary>
    ''' <param name="Value">The instance of the enumerated type</param>
    Public Shared Function GetEnumDescriptionLateBound(Value As Object) As String
        If (Value Is Nothing) Then Return "None"
        Dim fi As FieldInfo = Value.GetType().GetField(Value.ToString())

        If fi Is Nothing Then Return "None"
        Dim attributes As DescriptionAttribute() = TryCast(fi.GetCustomAttributes(GetType(DescriptionAttribute), False), DescriptionAttribute())
        ' Same rules as GetEnumDescription, for values whose type is only known at run time.
        Return If((attributes IsNot Nothing AndAlso attributes.Length > 0), attributes(0).Description, Regex.Replace(Value.ToString, "[a-z][A-Z]", Function(m) m.Value(0) & " " & Char.ToLower(m.Value(1)), RegexOptions.Compiled))
    End Function


End Class
End Namespace
