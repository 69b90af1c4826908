' Friend enum of three column kinds, numbered 0, 1 and 2.
Option Explicit On
Option Strict On
Imports Microsoft.VisualBasic

#Region "Imports Statements"
Imports system.data.oledb
#End Region
Friend Enum ColumnType
    Normal
    PrimaryKey
    Unique
End Enum
