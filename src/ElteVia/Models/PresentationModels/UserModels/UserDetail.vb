' A user record for editing and JSON exchange that builds on the password-change model and also
' serves as a named data row of the UserAccount table. The explicit interface members return ID
' and Name and are hidden from JSON, so each value is serialized once.
Imports M2Common.Model.Abstraction
Imports M2Common
Imports Newtonsoft.Json
Imports MinuteTraqMisc.Enums

Namespace Models.PresentationModels.UserModels
Public Class UserDetail
    Inherits ChangePasswordModel
    Implements INamedDataRow

    Public Property ID As Long
    ''' <summary>
    ''' Serialized as the enum member's name rather than its number.
    ''' </summary>
    <JsonConverter(GetType(Newtonsoft.Json.Converters.StringEnumConverter))>
    Public Property Type As M2Common.UserType
    Public Property Name As String
    Public Property UserLogin As String
    Public Property ContactInfo As ContactInfo
    Public Property Delegates As List(Of UserLookup)
    Public Property Biography As String
    Public Property ForceChangePassword As Boolean

    <JsonIgnore>
    Private ReadOnly Property IDataRow_ID As Long Implements IDataRow.ID
        Get
            Return ID
        End Get
    End Property

    <JsonIgnore>
    Private ReadOnly Property INamedDataRow_Name As String Implements INamedDataRow.Name
        Get
            Return Name
        End Get
    End Property

    <JsonIgnore>
    Private ReadOnly Property IDataRow_TableType As M2Common.M2Table Implements IDataRow.TableType
        Get
            Return M2Common.M2Table.UserAccount
        End Get
    End Property
End Class
End Namespace
