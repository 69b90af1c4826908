Imports System.Runtime.InteropServices

''' <summary>
''' Overlays a Long and its eight bytes (low byte first), to split a value into bytes.
''' </summary>
<StructLayout(LayoutKind.Explicit)>
Public Structure IntegerTypes
    <FieldOffset(0)> Public Long0 As Long
    <FieldOffset(0)> Public Byte0 As Byte
    <FieldOffset(1)> Public Byte1 As Byte
    <FieldOffset(2)> Public Byte2 As Byte
    <FieldOffset(3)> Public Byte3 As Byte
    <FieldOffset(4)> Public Byte4 As Byte
    <FieldOffset(5)> Public Byte5 As Byte
    <FieldOffset(6)> Public Byte6 As Byte
    <FieldOffset(7)> Public Byte7 As Byte
End Structure
