' Maps configurable display terms to wording loaded from the Terminology table, and falls back to
' built-in defaults when no wording is loaded. Term properties carry a TerminologyAttribute that
' names their table key. RefreshData reads those attributes through reflection to copy table rows
' into moTerms and moPlurals, and CreateMissingRows reads them to seed the table with rows for
' terms it lacks. The getters and FindTerm read only from moTerms, so custom wording appears only
' after RefreshData has run. Option Compare Text makes the = and Select Case tests below
' case-insensitive.
Option Compare Text
Imports System.Reflection
''' <summary>
''' Marks a property as a stored term: TermName is the row key in the Terminology table, and
''' Description is the text PropertyToDataRow writes into that row. AllowMultiple is left at its
''' default of False, so a property has at most one, and both loops below read only element zero.
''' </summary>
<AttributeUsage(AttributeTargets.Property)>
Friend Class TerminologyAttribute
    Inherits Attribute
    ''' <summary>
    ''' Must equal the key string passed to Util.DictionaryGet in the property's getter, because
    ''' RefreshData stores values under the row's TerminologyName; a mismatch leaves the getter on
    ''' its default no matter what the table holds.
    ''' </summary>
    Public TermName As String
    Public Description As String
    Public Sub New(ByVal sTerm As String, ByVal sDescription As String)
        Me.TermName = sTerm
        Me.Description = sDescription
    End Sub
End Class
Public Class TerminologyHelper

    ''' <summary>
    ''' Custom wording keyed by TerminologyName, filled by RefreshData and emptied by Clear.
    ''' </summary>
    Private moTerms As New Dictionary(Of String, String)
    ''' <summary>
    ''' Plural wording keyed the same way, filled only from rows whose ValuePlural is not null;
    ''' Clear does not empty it.
    ''' </summary>
    Private moPlurals As New Dictionary(Of String, String)
    Private mfEventHooked As Boolean = False

    <Terminology("Function", "Functional category")>
    Public ReadOnly Property [Function] As String
        Get
            ' The third argument is the value returned while moTerms has no entry for the key, the
            ' same role sNotFoundValue plays in FindTerm, so each getter doubles as the term's
            ' built-in default.
            Return Util.DictionaryGet(moTerms, "Function", "Function")
        End Get
    End Property
    <Terminology("Public Agenda", "Generated Agenda Document intended for Public Viewing")>
    Public ReadOnly Property PublicAgenda As String
        Get
            Return Util.DictionaryGet(moTerms, "Public Agenda", "Public Agenda")
        End Get
    End Property
    <Terminology("Full Agenda", "Generated Agenda Document with Packet Included")>
    Public ReadOnly Property FullAgenda As String
        Get
            Return Util.DictionaryGet(moTerms, "Full Agenda", "Full Agenda")
        End Get
    End Property
    <Terminology("Staff Agenda", "Generated Agenda Document intended only for Staff Viewing")>
    Public ReadOnly Property StaffAgenda As String
        Get
            Return Util.DictionaryGet(moTerms, "Staff Agenda", "Staff Agenda")
        End Get
    End Property
    <Terminology("Board Agenda", "Generated Agenda Document indented only for Board Member Viewing")>
    Public ReadOnly Property BoardAgenda As String
        Get
            Return Util.DictionaryGet(moTerms, "Board Agenda", "Board Agenda")
        End Get
    End Property
    <Terminology("Public Minutes", "Generated Minutes Document intended for Public Viewing")>
    Public ReadOnly Property PublicMinutes As String
        Get
            Return Util.DictionaryGet(moTerms, "Public Minutes", "Public Minutes")
        End Get
    End Property
    <Terminology("Full Minutes", "Generated Minutes Document with Packet Included")>
    Public ReadOnly Property FullMinutes As String
        Get
            Return Util.DictionaryGet(moTerms, "Full Minutes", "Full Minutes")
        End Get
    End Property
    <Terminology("Staff Minutes", "Generated Minutes Document intended only for Staff Viewing")>
    Public ReadOnly Property StaffMinutes As String
        Get
            Return Util.DictionaryGet(moTerms, "Staff Minutes", "Staff Minutes")
        End Get
    End Property
    <Terminology("Board Minutes", "Generated Minutes Document indented only for Board Member Viewing")>
    Public ReadOnly Property BoardMinutes As String
        Get
            Return Util.DictionaryGet(moTerms, "Board Minutes", "Board Minutes")
        End Get
    End Property
    ''' <summary>
    ''' The web-portal variants have no TerminologyAttribute, so RefreshData and CreateMissingRows
    ''' skip them; they swap in a shorter label only while the underlying term still reads as its
    ''' default.
    ''' </summary>
    Public ReadOnly Property PublicAgendaForWebPortal As String
        Get
            Dim sTerm As String = PublicAgenda
            ' Because of Option Compare Text, a stored value of "public agenda" also matches and
            ' becomes "Agenda", while any other wording, such as "Meeting Notice", passes through
            ' unchanged.
            Select Case sTerm
                Case "Public Agenda"
                    Return "Agenda"
                Case Else
                    Return sTerm
            End Select
        End Get
    End Property
    Public ReadOnly Property FullAgendaForWebPortal As String
        Get
            Dim sTerm As String = FullAgenda
            Select Case sTerm
                Case "Full Agenda"
                    ' Example: with no Full Agenda row loaded, FullAgenda yields "Full Agenda",
                    ' which the portal shows as "Agenda Packet".
                    Return "Agenda Packet"
                Case Else
                    Return sTerm
            End Select
        End Get
    End Property
    Public ReadOnly Property PublicMinutesForWebPortal As String
        Get
            Dim sTerm As String = PublicMinutes
            Select Case sTerm
                Case "Public Minutes"
                    Return "Minutes"
                Case Else
                    Return sTerm
            End Select
        End Get
    End Property
    Public ReadOnly Property FullMinutesForWebPortal As String
        Get
            Dim sTerm As String = FullMinutes
            Select Case sTerm
                Case "Full Minutes"
                    Return "Minutes Packet"
                Case Else
                    Return sTerm
            End Select
        End Get
    End Property
    <Terminology("Packet", "Term used on the watermark for supplemental materials")>
    Public ReadOnly Property Packet As String
        Get
            Return Util.DictionaryGet(moTerms, "Packet", "Packet")
        End Get
    End Property

    <Terminology("Legislative File Title", "The Formal Title Field of a Legislative File")>
    Public ReadOnly Property LegiFileFormalTitle As String
        Get
            ' Here the key, the property name and the default all differ: a loaded row named
            ' "Legislative File Title" replaces the default "Formal Title / Summary".
            Return Util.DictionaryGet(moTerms, "Legislative File Title", "Formal Title / Summary")
        End Get
    End Property
    <Terminology("Legislative File Body", "The Formal Body Field of a Legislative File")>
    Public ReadOnly Property LegislativeFileBody As String
        Get
            Return Util.DictionaryGet(moTerms, "Legislative File Body", "Formal Body")
        End Get
    End Property
    <Terminology("Legislative File Discussion", "The Discussion Field of a Legislative File")>
    Public ReadOnly Property LegislativeFileDiscussion As String
        Get
            Return Util.DictionaryGet(moTerms, "Legislative File Discussion", "Discussion")
        End Get
    End Property
    <Terminology("Legislative File Comments", "The Comments Field of a Legislative File")>
    Public ReadOnly Property LegislativeFileComments As String
        Get
            Return Util.DictionaryGet(moTerms, "Legislative File Comments", "Comments")
        End Get
    End Property
    <Terminology("Legislative File Financial Impact", "The Financial Impact Field of a Legislative File")>
    Public ReadOnly Property LegislativeFileFinancialImpact As String
        Get
            Return Util.DictionaryGet(moTerms, "Legislative File Financial Impact", "Financial Impact")
        End Get
    End Property
    <Terminology("Legislative File Printout", "The summarized version of a legislative file that is ideal for printing")>
    Public ReadOnly Property LegislativeFilePrintOut As String
        Get
            Return Util.DictionaryGet(moTerms, "Legislative File Printout", "Printout")
        End Get
    End Property
    Public ReadOnly Property LegislativeFileBodyForWebPortal() As String
        Get
            Dim sTerm As String = LegislativeFileBody
            ' Same default-only substitution as the agenda variants, written as an If: "Formal
            ' Body" becomes "Body", and the match is case-insensitive.
            If (sTerm = "Formal Body") Then
                sTerm = "Body"
            End If
            Return sTerm
        End Get
    End Property
    Public ReadOnly Property LegislativeFileDiscussionForWebPortal() As String
        Get

            Dim sTerm As String = LegislativeFileDiscussion
            ' Only the exact default, in any letter case, is renamed; a customized discussion term
            ' is returned as loaded.
            If (sTerm = "Discussion") Then
                sTerm = "Item Discussion"
            End If
            Return sTerm
        End Get
    End Property
    Public ReadOnly Property LegislativeFileCommentsForWebPortal() As String
        Get
            Dim sTerm As String = LegislativeFileComments
            If (sTerm = "Comments") Then
                sTerm = "Document Comments"
            End If
            Return sTerm
        End Get
    End Property
    <Terminology("Web Portal Media Tab", "Name of the tab on the Web Portal which shows your Agency's Video and Audio Files")>
    Public ReadOnly Property WebPortalMediaTab() As String
        Get
            Return Util.DictionaryGet(moTerms, "Web Portal Media Tab", "Media")
        End Get
    End Property
    <Terminology("Web Portal Contact Us Tab", "Name of the tab on the Web Portal which shows your Boards and Commitees their members")>
    Public ReadOnly Property WebPortalContactUsTab() As String
        Get
            Return Util.DictionaryGet(moTerms, "Web Portal Contact Us Tab", "Boards+")
        End Get
    End Property
    <Terminology("Web Portal Video Link", "Link on the Web Portal to view the media for a Meeting")>
    Public ReadOnly Property WebPortalVideoLink() As String
        Get
            Return Util.DictionaryGet(moTerms, "Web Portal Video Link", "Video")
        End Get
    End Property
    <Terminology("State Field Label", "Value for the label of 'State' on applications.")>
    Public ReadOnly Property StateFieldLabel() As String
        Get
            Return Util.DictionaryGet(moTerms, "State Field Label", "State")
        End Get
    End Property
    <Terminology("Zipcode Field Label", "Value for the label of 'Zipcode' on applications.")>
    Public ReadOnly Property ZipcodeFieldLabel() As String
        Get
            Return Util.DictionaryGet(moTerms, "Zipcode Field Label", "Zip")
        End Get
    End Property
    <Terminology("Initiator", "The user who is responsible for the submitted item.")>
    Public ReadOnly Property Initiator() As String
        Get
            Return Util.DictionaryGet(moTerms, "Initiator", "Initiator")
        End Get
    End Property
    <Terminology("Standard Pause", "Text to display when the Encoder is Paused.")>
    Public ReadOnly Property PauseStandard() As String
        Get
            Return Util.DictionaryGet(moTerms, "Standard Pause", "In Recess")
        End Get
    End Property

    <Terminology("Start Pause", "Text to display when the Encoder is started in Paused status.")>
    Public ReadOnly Property PauseStart() As String
        Get
            Return Util.DictionaryGet(moTerms, "Start Pause", "The meeting will begin shortly...")
        End Get
    End Property

    <Terminology("Executive Session Pause", "Text to display when the Meeting goes into Executive Session")>
    Public ReadOnly Property PauseExecutiveSession() As String
        Get
            Return Util.DictionaryGet(moTerms, "Executive Session Pause", "This meeting is in Executive Session and will return shortly...")
        End Get
    End Property

    ''' <summary>
    ''' Empties only moTerms, so every term getter returns its built-in default until RefreshData
    ''' runs again; moPlurals keeps its entries.
    ''' </summary>
    Public Sub Clear()
        moTerms.Clear()
    End Sub

    ''' <summary>
    ''' For each public property that carries a TerminologyAttribute, finds the current row whose
    ''' TerminologyName equals the attribute's TermName and copies its Value into moTerms. Entries
    ''' are added or overwritten but never removed, so call Clear first if a deleted row should make
    ''' its term revert to the default.
    ''' </summary>
    Public Sub RefreshData(ByVal dtTerms As DB_1_0.TerminologyDataTable)
        For Each oProp As PropertyInfo In Me.GetType.GetProperties()
            Dim oAtts() As TerminologyAttribute = DirectCast(oProp.GetCustomAttributes(GetType(TerminologyAttribute), False), TerminologyAttribute())
            If Not oAtts Is Nothing AndAlso oAtts.Length > 0 Then
                ' Properties without a matching row are left as they are, so they keep any earlier
                ' entry or their default.
                Dim dr As DB_1_0.TerminologyRow = DirectCast(Util.FindRow(dtTerms, "TerminologyName='" & oAtts(0).TermName & "'", Nothing, DataViewRowState.CurrentRows), DB_1_0.TerminologyRow)
                If Not dr Is Nothing Then
                    oAtts(0).Description = dr.Description
                    Util.DictionarySet(moTerms, dr.TerminologyName, dr.Value)
                    ' A null plural leaves any earlier moPlurals entry for the term in place.
                    If (Not dr.IsValuePluralNull()) Then
                        Util.DictionarySet(moPlurals, dr.TerminologyName, dr.ValuePlural)
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Gives the data set a row for every attributed term by passing each public property to
    ''' PropertyToDataRow with creation enabled; unattributed properties return Nothing and are
    ''' ignored. New rows are seeded from the getter, so a term already loaded keeps its loaded
    ''' wording and any other term gets its built-in default.
    ''' </summary>
    Public Sub CreateMissingRows(ByVal ds As DB)
        For Each oProp As PropertyInfo In Me.GetType.GetProperties()
            PropertyToDataRow(oProp, ds.Terminology, True)
        Next
    End Sub

    ''' <summary>
    ''' Returns the Terminology row for one property, or Nothing when the property has no
    ''' TerminologyAttribute; the only caller shown passes True for fCreateIfMissing.
    ''' </summary>
    Private Function PropertyToDataRow(ByVal oProp As PropertyInfo, ByVal dtTerms As DB_1_0.TerminologyDataTable, ByVal fCreateIfMissing As Boolean) As DB_1_0.TerminologyRow
        Dim att As TerminologyAttribute()
        att = DirectCast(oProp.GetCustomAttributes(GetType(TerminologyAttribute), False), TerminologyAttribute())    '- read the Terminology attributes of this property
        If att Is Nothing OrElse att.Length = 0 Then    '- if no attributes, don't include in Terms property
            Return Nothing
        End If

        '- find the data record
        Dim dr As DB_1_0.TerminologyRow = DirectCast(Util.FindRow(dtTerms, "TerminologyName='" & att(0).TermName & "'", Nothing, DataViewRowState.CurrentRows), DB_1_0.TerminologyRow)

        '- is this data record in the database already?
        If dr Is Nothing Then
            If fCreateIfMissing Then
                ' The row is added to the table before its columns are set, so its RowState is
                ' Added, and the checks below use that state to decide whether to seed values.
                dr = dtTerms.NewTerminologyRow
                dtTerms.AddTerminologyRow(dr)
            End If
        End If
        ' Written for found and new rows alike; for a found row it is the same name the filter
        ' matched on.
        dr.TerminologyName = att(0).TermName

        ' A property whose name ends in "Plural" feeds ValuePlural instead of Value and leaves
        ' Description alone; String.EndsWith is not affected by Option Compare Text.
        If (oProp.Name.EndsWith("Plural")) Then

            '- is the data row being created now?
            If dr.RowState = DataRowState.Added Then
                '- store my value in the data row
                dr.ValuePlural = CStr(oProp.GetValue(Me, Nothing))
            End If

        Else

            '- is the data row being created now?
            If dr.RowState = DataRowState.Added Then
                '- store my value in the data row
                dr.Value = CStr(oProp.GetValue(Me, Nothing))
            End If

            ' Description is refreshed from the attribute on every call, even for existing rows,
            ' while Value is written only on rows in Added state, so a row that is already
            ' Unchanged or Modified keeps its customized wording.
            dr.Description = att(0).Description
        End If
        Return dr
    End Function

    ''' <summary>
    ''' Looks up a term by its table name rather than through a property, and returns sNotFoundValue
    ''' when moTerms lacks it. Unlike the properties it has no per-term default, so a term with no
    ''' loaded row yields "TERM NOT FOUND" unless the caller passes another value.
    ''' </summary>
    Public Function FindTerm(ByVal sOriginalName As String, Optional ByVal sNotFoundValue As String = "TERM NOT FOUND") As String

        Return Util.DictionaryGet(moTerms, sOriginalName, sNotFoundValue)

    End Function

End Class
