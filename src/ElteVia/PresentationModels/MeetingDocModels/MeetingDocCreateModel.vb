' Carries the input for creating a meeting document: titles, an external key, lookups for type,
' category, department, group and people, a meeting summary, custom fields, three file tokens,
' status, formal number, creation parameters and extra string data. GetFiles exposes Body,
' Discussion and Comments through the IWithFileTokens contract, so callers that handle file tokens
' can reach this model's files without knowing its property names.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels
Imports M2Common

Namespace PresentationModels.MeetingDocModels
    Public Class MeetingDocCreateModel
        Implements IWithFileTokens
        Implements IWithIDLong

        Public Property ID As Long Implements IWithIDLong.ID


        Public Property ExternalKey As ExternalKeyView
        Public Property ShortTitle As String
        Public Property FullTitle As String

        Public Property DocType As Lookup
        Public Property Category As Lookup
        Public Property Department As Lookup

        Public Property Meeting As Models.PresentationModels.MeetingModels.MeetingSummary
        Public Property MeetingGroup As Lookup
        Public Property Initiator As Lookup
        Public Property Preparer As Lookup

        Public Property CustomFields As MeetingDocCustomFields

        Public Property Body As FileToken
        Public Property Discussion As FileToken
        Public Property Comments As FileToken

        Public Property TrackChanges As Boolean

        Public Property Status As Enums.ResolutionStatus
        Public Property FormalNumber As String

        ''' <summary>
        ''' Initialized inline, so a newly constructed model already has a CreationParams instance
        ''' and callers can set its members without creating one first.
        ''' </summary>
        Public Property CreateParams As CreationParams = New CreationParams

        ''' <summary>
        ''' Passes the three file-token properties to CreateListWhereNotNull in the order Body,
        ''' Discussion, Comments.
        ''' </summary>
        Public Function GetFiles() As IEnumerable(Of FileToken) Implements IWithFileTokens.GetFiles
            Return CreateListWhereNotNull(Body, Discussion, Comments)
        End Function

        Public Property ExtraData As Dictionary(Of String, String)

    End Class
End Namespace
