' Declares two public enums; AnnotTool fixes the values 0, 10 and 20.
Option Explicit On
Option Strict On
Imports Microsoft.VisualBasic
#Region "Imports Statements"
Imports system.data.oledb
#End Region
Public Enum CheckDocDefaultsEnum
    NoCheck
    NewFile
    PreserveFile
End Enum
Public Enum AnnotTool
    None = 0
    Hand = 10
    Highlight = 20
End Enum
