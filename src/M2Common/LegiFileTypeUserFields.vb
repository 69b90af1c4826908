' Names the user fields of a LegiFileType in two ways: Text1 to Dept2 take implicit values 0 to
' 11, while each User-prefixed name is a single bit from 16 to 32768.
Imports System.Diagnostics.CodeAnalysis

''' <summary>
''' Suppresses the analyzer rule that keeps plural names for Flags enums, which this enum is not.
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
    ''' <summary>
    ''' Bit values begin at 16, above the implicit 0 to 11 of Text1 to Dept2, so no bit name shares
    ''' a value with a plain name.
    ''' </summary>
    UserDate1 = 16
    UserDate2 = 32
    UserDept1 = 64
    UserDept2 = 128
    UserLookup1 = 256
    UserLookup2 = 512
    UserLookup3 = 1024
    UserLookup4 = 2048
    UserText1 = 4096
    UserText2 = 8192
    UserUser1 = 16384
    UserUser2 = 32768
End Enum
