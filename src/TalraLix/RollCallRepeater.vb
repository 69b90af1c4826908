' Builds roll-call lists from the meeting's attendance rows for RollCallList blocks. RepeaterBase
' calls ReadAttributes for each block before GetDataItems, so the Title, Status and Voter filters
' set here shape the query built for that block. Each attendee becomes a RollCallItem. While an
' item is current, starred Attendee fields are rewritten into Attendee fields indexed by that
' attendee's Sort value.
Imports M2Common
Imports M2Common.DB_1_0

''' <summary>
''' Wraps one attendance row. Type and SubType are always empty. RepeaterBase sets the last and
''' second-to-last flags after filtering and ordering, and these flags choose the separator written
''' after the item in inline blocks.
''' </summary>
Public Class RollCallItem
    Implements IRepeaterItem

    Public Attendee As AttendanceRow

    Public ReadOnly Property SubType As String
        Get
            Return ""
        End Get
    End Property

    Public ReadOnly Property Type As String
        Get
            Return ""
        End Get
    End Property

    Public Property IsLastItem As Boolean Implements IRepeaterItem.IsLastItem
    Public Property IsSecondToLastItem As Boolean Implements IRepeaterItem.IsSecondToLastItem

End Class
Friend Class RollCallRepeater
    Inherits RepeaterBase(Of RollCallItem)

    Protected Overrides ReadOnly Property TagName As String
        Get
            Return "RollCallList"
        End Get
    End Property

    Public Sub New(generator As Generator, mergeFieldReplacer As MergeFieldReplacer)
        MyBase.New(generator, mergeFieldReplacer)
    End Sub

    ''' <summary>
    ''' ReadAttributes overwrites all three filters for every block, so one block's settings never
    ''' carry over into the next.
    ''' </summary>
    Private mTitleFilter As String
    Private mStatusFilter As String
    Private mVoterFilter As VoterVisibility

    Private Enum VoterVisibility
        VotersOnly
        NonVotersOnly
        Both
    End Enum

    Protected Overrides Sub ReadAttributes(block As TemplateXMLBlock)
        mTitleFilter = block.GetAttribute("Title")
        mStatusFilter = block.GetAttribute("Status")
        ' Matching ignores case. Any value other than true or false shows both voters and
        ' non-voters.
        Select Case block.GetAttribute("Voter").ToLower
            Case "true"
                mVoterFilter = VoterVisibility.VotersOnly
            Case "false"
                mVoterFilter = VoterVisibility.NonVotersOnly
            Case Else
                mVoterFilter = VoterVisibility.Both
        End Select
    End Sub

    Protected Overrides Function IsCustomRepeaterAttribute(attribute As String) As Boolean
        Return EqualsIgnoreCase(attribute, "Title") OrElse
               EqualsIgnoreCase(attribute, "Status") OrElse
               EqualsIgnoreCase(attribute, "Voter")
    End Function

    ''' <summary>
    ''' Builds the text of an indexed Attendee field for the current item. With Sort 3 and modifiers
    ''' {"*", "Name"}, the result is "{Attendee(3):Name}". The first modifier is always dropped.
    ''' </summary>
    Public Overrides Function ResolveMergeField(field As String, node As Aspose.Words.Node, modifiers As List(Of String), replacer As MergeFieldReplacer) As String
        Dim sort As Integer = CurrentDataItem.Attendee.Sort
        Dim str As New Text.StringBuilder
        str.Append("{Attendee(").Append(sort).Append(")")
        If Not Util.IsEmpty(modifiers) Then
            str.Append(":").Append(StringJoin(modifiers.Skip(1), " "))
        End If
        str.Append("}")
        Return str.ToString()
    End Function
    ''' <summary>
    ''' Only Attendee fields whose modifiers include "*" are rewritten here.
    ''' </summary>
    Public Overrides Function ShouldResolveMergeField(field As String, modifiers As List(Of String)) As Boolean
        Return EqualsIgnoreCase(field, "Attendee") AndAlso modifiers.Contains("*")
    End Function

    Protected Overrides Function GetDataItems(generator As Generator) As IEnumerable(Of RollCallItem)
        'Get the list of attendees matching attributes from the block
        Dim attendeesQuery As New Text.StringBuilder
        ' The "1=1" seed lets each later clause start with AND, so a block with no filter
        ' attributes matches every attendee.
        attendeesQuery.Append("1=1 ")

        Select Case mVoterFilter
            Case VoterVisibility.VotersOnly
                attendeesQuery.Append("AND Voter = 1 ")
            Case VoterVisibility.NonVotersOnly
                attendeesQuery.Append("AND Voter = 0 ")
        End Select

        If Not Empty(mTitleFilter) Then

            ' The "(1=2)" seed lets every term begin with OR, so the group matches only rows that
            ' some term matches. For example, Title "Chair,Vice*" adds OR (Title LIKE 'Chair') and
            ' OR (Title LIKE 'Vice%'). A negated filter uses a "(1=1)" seed and joins terms with AND.
            If mTitleFilter.StartsWith("~") Then
                attendeesQuery.Append(" AND ( (1=1) ")
            Else
                attendeesQuery.Append(" AND ( (1=2) ")
            End If

            ' A leading "~" on the whole attribute negates every term, so "~Chair,Clerk" excludes
            ' both titles. Each term has "~" removed, "*" turned into "%" and single quotes
            ' doubled so they stay inside the literal.
            Dim titles As String() = mTitleFilter.Split(",")
            For Each title As String In titles
                If mTitleFilter.StartsWith("~") Then
                    ' The Title is NULL test keeps attendees that have no title when titles are
                    ' excluded.
                    attendeesQuery.Append(" AND (Title is NULL OR Title NOT LIKE '")
                Else
                    attendeesQuery.Append(" OR (Title LIKE '")
                End If
                attendeesQuery.Append(title.Replace("~", "").Replace("*", "%").Replace("'", "''") & "') ")
            Next

            attendeesQuery.Append(")")
        End If

        If Not Empty(mStatusFilter) Then

            If mStatusFilter.StartsWith("~") Then
                attendeesQuery.Append(" AND ( (1=1) ")
            Else
                attendeesQuery.Append(" AND ( (1=2) ")
            End If

            ' Statuses are compared by looked-up AttendanceStatusID, not as text.
            Dim statuses As String() = mStatusFilter.Split(",")
            For Each status As String In statuses
                ' Status names that resolve to no ID are skipped. If none resolve, the group stays
                ' (1=2) and matches no attendees, or (1=1) and excludes none when negated.
                Dim statusID As Integer = generator.GetStatusID(status.Replace("~", "").Replace("*", "%"))
                If statusID > 0 Then
                    If mStatusFilter.StartsWith("~") Then
                        attendeesQuery.Append(" AND (NOT AttendanceStatusID = ")
                    Else
                        attendeesQuery.Append(" OR (AttendanceStatusID = ")
                    End If

                    attendeesQuery.Append(statusID & ") ")
                End If
            Next

            attendeesQuery.Append(")")
        End If

        'filtering for voter/nonvoter uses attendance list attribute

        Dim attendees As AttendanceRow() = generator.GetAttendees(attendeesQuery.ToString, "Sort")

        'order by sort
        Return (From att As AttendanceRow In attendees
                Select New RollCallItem() With {.Attendee = att}).ToArray()
    End Function


End Class
