' Describes a meeting document type: its names, meeting group, templates, vote pass basis,
' numbering, requirements, custom fields and security settings for body, comments and discussion.
Imports LM.Auth.Models
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.PresentationModels.MeetingDocTypeModels

Namespace Models.PresentationModels.MeetingDocTypeModels

''' <summary>
''' used for city website
''' </summary>
Public Class MeetingDocTypeModel
    Implements INamedItem

    Public Property ID As Integer

    Public Property Name As String Implements INamedItem.Name
    Public Property PluralName As String
    Public Property MeetingGroup As Lookup
    Public Property Inactive As Boolean
    Public Property DiscussionTemplate As Lookup
    Public Property PrintoutTemplate As Lookup
    Public Property AppendixTemplate As Lookup
    Public Property VotePassBasis As Lookup
    ''' <summary>
    ''' NumberFormatInfo, Requirements and CustomFields start as new instances, so a freshly built
    ''' model never holds Nothing in them.
    ''' </summary>
    Public Property NumberFormatInfo As New NumberFormatInfo
    Public Property Requirements As New DocTypeRequirements
    Public Property CustomFields As New CustomFieldInfo
    Public Property ResBodySecurity As LegiFileSecurity
    Public Property ResCommentsSecurity As LegiFileSecurity
    Public Property ResDiscussionSecurity As LegiFileSecurity

    ''' <summary>
    ''' added to meet the interface. not used
    ''' </summary>
    <Newtonsoft.Json.JsonIgnore>
    Private ReadOnly Property EntityID As Long Implements IEntity.ID
        Get
            ' Widens the Integer ID to Long to satisfy IEntity.ID; being private and JsonIgnore'd,
            ' it is reached only through the interface and is left out of JSON output.
            Return ID
        End Get
    End Property
End Class

End Namespace
