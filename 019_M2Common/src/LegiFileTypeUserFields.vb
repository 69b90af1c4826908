Imports System.Diagnostics.CodeAnalysis

''' <summary>
''' Values are implicit, Text1 is 0 and Dept2 is 11, so reordering renumbers the fields.
''' </summary>
<SuppressMessage("Microsoft.Naming", "CA1717:OnlyFlagsEnumsShouldHavePluralNames")>
Public Enum LegiFileTypeUserFields
  Text1
  Text2

  Lookup1
  Lookup2
  Lookup3
  Lookup4

  Date1
  Date2

  User1
  User2

  Dept1
  Dept2
End Enum
