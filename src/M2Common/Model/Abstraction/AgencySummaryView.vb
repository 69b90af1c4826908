' Holds an agency's summary fields for serialization, and exposes them through IDataRow as a Long
' ID and the fixed Agency table type. Both IDataRow members are private and marked JsonIgnore, so
' they never appear in JSON output.
Imports M2Common.Model.Abstraction

Namespace Model.Abstraction
Public Class AgencySummaryView
    Implements IDataRow
    Public Property ID As Integer
    Public Property Name As String
    Public Property FormalName As String
    Public Property ServerURL As String
    Public Property Logo As DataFile
    Public Property TimeZone As String
    <Newtonsoft.Json.JsonIgnore> Private ReadOnly Property IDataRow_ID As Long Implements IDataRow.ID
        Get
            Return CLng(Me.ID)
        End Get
    End Property
    <Newtonsoft.Json.JsonIgnore> Private ReadOnly Property TableType As M2Table Implements IDataRow.TableType
        Get
            Return M2Table.Agency
        End Get
    End Property
End Class
End Namespace
