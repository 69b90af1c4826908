' Supplies display wording that each agency can configure. Each terminology property looks up a
' fixed key in moTerms through Util.DictionaryGet and passes built-in wording as the not-found
' value. Each property's Terminology attribute carries that same key and a description. The
' ForWebPortal properties read those properties and swap in a shorter portal label only when the
' term still equals its built-in default. Clear empties the term dictionary so the properties
' return their defaults again, and FindTerm runs the same lookup for any key.
Imports M2Common

Public Class TerminologyHelper

#Region "Member Data"

    'Terminology List
    Private moTerms As Dictionary(Of String, String) 'Terminology List to replace Keys in both lower and plural forms
    Private moPlurals As Dictionary(Of String, String) 'Terminology List to replace Keys in both lower and plural forms
    Private mfEventHooked As Boolean = False

#End Region

#Region "Terminology"

    'Types
    <Terminology("Function", "Functional category")> Public ReadOnly Property [Function]() As String
        Get
            ' The key and the fallback are the same text, so without a custom entry the result is
            ' "Function".
            Return Util.DictionaryGet(moTerms, "Function", "Function")
        End Get
    End Property

    'Document Types
    <Terminology("Public Agenda", "Generated Agenda Document intended for Public Viewing")> Public ReadOnly Property PublicAgenda() As String
        Get
            ' The key passed here must equal the Terminology attribute's first argument, as it
            ' does for every attributed property here. The ForWebPortal properties compare against
            ' the fallback text, so changing a fallback changes their result too.
            Return Util.DictionaryGet(moTerms, "Public Agenda", "Public Agenda")
        End Get
    End Property

    <Terminology("Full Agenda", "Generated Agenda Document with Packet Included")> Public ReadOnly Property FullAgenda() As String
        Get
            Return Util.DictionaryGet(moTerms, "Full Agenda", "Full Agenda")
        End Get
    End Property

    <Terminology("Staff Agenda", "Generated Agenda Document intended only for Staff Viewing")> Public ReadOnly Property StaffAgenda() As String
        Get
            Return Util.DictionaryGet(moTerms, "Staff Agenda", "Staff Agenda")
        End Get
    End Property

    <Terminology("Board Agenda", "Generated Agenda Document indented only for Board Member Viewing")> Public ReadOnly Property BoardAgenda() As String
        Get
            Return Util.DictionaryGet(moTerms, "Board Agenda", "Board Agenda")
        End Get
    End Property

    <Terminology("Public Minutes", "Generated Minutes Document intended for Public Viewing")> Public ReadOnly Property PublicMinutes() As String
        Get
            Return Util.DictionaryGet(moTerms, "Public Minutes", "Public Minutes")
        End Get
    End Property

    <Terminology("Full Minutes", "Generated Minutes Document with Packet Included")> Public ReadOnly Property FullMinutes() As String
        Get
            Return Util.DictionaryGet(moTerms, "Full Minutes", "Full Minutes")
        End Get
    End Property

    <Terminology("Staff Minutes", "Generated Minutes Document intended only for Staff Viewing")> Public ReadOnly Property StaffMinutes() As String
        Get
            Return Util.DictionaryGet(moTerms, "Staff Minutes", "Staff Minutes")
        End Get
    End Property

    <Terminology("Board Minutes", "Generated Minutes Document indented only for Board Member Viewing")> Public ReadOnly Property BoardMinutes() As String
        Get
            Return Util.DictionaryGet(moTerms, "Board Minutes", "Board Minutes")
        End Get
    End Property


    Public ReadOnly Property PublicAgendaForWebPortal() As String
        Get
            ' Only the exact built-in default is shortened. With no "Public Agenda" entry the
            ' portal shows "Agenda", while a custom value such as "Meeting Agenda" is returned
            ' unchanged. A custom entry that equals "Public Agenda" is shortened as well.
            Select Case PublicAgenda
                Case "Public Agenda"
                    Return "Agenda"
                Case Else
                    Return PublicAgenda
            End Select
        End Get
    End Property

    Public ReadOnly Property FullAgendaForWebPortal() As String
        Get
            ' Uses the same rule as PublicAgendaForWebPortal: the default "Full Agenda" becomes
            ' "Agenda Packet", and any other wording is returned as stored.
            Select Case FullAgenda
                Case "Full Agenda"
                    Return "Agenda Packet"
                Case Else
                    Return FullAgenda
            End Select
        End Get
    End Property

    Public ReadOnly Property PublicMinutesForWebPortal() As String
        Get
            ' The default "Public Minutes" becomes "Minutes"; a custom term is passed through
            ' unchanged.
            Select Case PublicMinutes
                Case "Public Minutes"
                    Return "Minutes"
                Case Else
                    Return PublicMinutes
            End Select
        End Get
    End Property

    Public ReadOnly Property FullMinutesForWebPortal() As String
        Get
            ' The default "Full Minutes" becomes "Minutes Packet"; a custom term is passed through
            ' unchanged.
            Select Case FullMinutes
                Case "Full Minutes"
                    Return "Minutes Packet"
                Case Else
                    Return FullMinutes
            End Select
        End Get
    End Property


    '-Legislative Files-
    <Terminology("Legislative File Title", "The Formal Title Field of a Legislative File")> Public ReadOnly Property LegiFileFormalTitle() As String
        Get
            ' Here the key and the fallback differ. The stored key is "Legislative File Title",
            ' the default shown is "Formal Title / Summary", and the property name matches
            ' neither, so search by key when renaming.
            Return Util.DictionaryGet(moTerms, "Legislative File Title", "Formal Title / Summary")
        End Get
    End Property

    <Terminology("Legislative File Body", "The Formal Body Field of a Legislative File")> Public ReadOnly Property LegislativeFileBody() As String
        Get
            Return Util.DictionaryGet(moTerms, "Legislative File Body", "Formal Body")
        End Get
    End Property

    <Terminology("Legislative File Discussion", "The Discussion Field of a Legislative File")> Public ReadOnly Property LegislativeFileDiscussion() As String
        Get
            Return Util.DictionaryGet(moTerms, "Legislative File Discussion", "Discussion")
        End Get
    End Property

    <Terminology("Legislative File Comments", "The Comments Field of a Legislative File")> Public ReadOnly Property LegislativeFileComments() As String
        Get
            Return Util.DictionaryGet(moTerms, "Legislative File Comments", "Comments")
        End Get
    End Property

    <Terminology("Legislative File Financial Impact", "The Financial Impact Field of a Legislative File")> Public ReadOnly Property LegislativeFileFinancialImpact() As String
        Get
            Return Util.DictionaryGet(moTerms, "Legislative File Financial Impact", "Financial Impact")
        End Get
    End Property

    <Terminology("Legislative File Printout", "The summarized version of a legislative file that is ideal for printing")> Public ReadOnly Property LegislativeFilePrintOut() As String
        Get
            Return Util.DictionaryGet(moTerms, "Legislative File Printout", "Printout")
        End Get
    End Property

    Public ReadOnly Property LegislativeFileBodyForWebPortal() As String
        Get
            ' Does the same default check as the agenda properties with If: only "Formal Body",
            ' LegislativeFileBody's fallback, is replaced with "Body".
            Dim name = LegislativeFileBody
            If name = "Formal Body" Then Return "Body"
            Return name
        End Get
    End Property

    Public ReadOnly Property LegislativeFileDiscussionForWebPortal() As String
        Get
            Dim name = LegislativeFileDiscussion
            ' Only the fallback "Discussion" becomes "Item Discussion"; custom wording passes
            ' through.
            If name = "Discussion" Then Return "Item Discussion"
            Return name
        End Get
    End Property

    Public ReadOnly Property LegislativeFileCommentsForWebPortal() As String
        Get
            Dim name = LegislativeFileComments
            ' Only the fallback "Comments" becomes "Document Comments"; custom wording passes
            ' through.
            If name = "Comments" Then Return "Document Comments"
            Return name
        End Get
    End Property

    '-Web Portal-
    <Terminology("Web Portal Media Tab", "Name of the tab on the Web Portal which shows your Agency's Video and Audio Files")> Public ReadOnly Property WebPortalMediaTab() As String
        Get
            Return Util.DictionaryGet(moTerms, "Web Portal Media Tab", "Media")
        End Get
    End Property

    <Terminology("Web Portal Contact Us Tab", "Name of the tab on the Web Portal which shows your Boards and Commitees their members")> Public ReadOnly Property WebPortalContactUsTab() As String
        Get
            ' The built-in label for this tab is "Boards+", not "Contact Us"; only the key and the
            ' attribute mention Contact Us.
            Return Util.DictionaryGet(moTerms, "Web Portal Contact Us Tab", "Boards+")
        End Get
    End Property

    <Terminology("Web Portal Video Link", "Link on the Web Portal to view the media for a Meeting")> Public ReadOnly Property WebPortalVideoLink() As String
        Get
            Return Util.DictionaryGet(moTerms, "Web Portal Video Link", "Video")
        End Get
    End Property

    '-Legislative Portal-
    <Terminology("State Field Label", "Value for the label of 'State' on applications.")> Public ReadOnly Property StateFieldLabel() As String
        Get
            ' The key "State Field Label" differs from the displayed default "State". A FindTerm
            ' call with the label text "State" therefore misses and returns the not-found value.
            Return Util.DictionaryGet(moTerms, "State Field Label", "State")
        End Get
    End Property

    <Terminology("Zipcode Field Label", "Value for the label of 'Zipcode' on applications.")> Public ReadOnly Property ZipcodeFieldLabel() As String
        Get
            Return Util.DictionaryGet(moTerms, "Zipcode Field Label", "Zip")
        End Get
    End Property

    <Terminology("Initiator", "The user who is responsible for the submitted item.")> Public ReadOnly Property Initiator() As String
        Get
            Return Util.DictionaryGet(moTerms, "Initiator", "Initiator")
        End Get
    End Property


    '-MediaVault-
    <Terminology("Standard Pause", "Text to display when the Encoder is Paused.")> Public ReadOnly Property PauseStandard() As String
        Get
            ' Three separate keys hold the paused-encoder messages: a regular pause, starting in
            ' paused status, and executive session. Each can be customized on its own.
            Return Util.DictionaryGet(moTerms, "Standard Pause", "In Recess")
        End Get
    End Property

    <Terminology("Start Pause", "Text to display when the Encoder is started in Paused status.")> Public ReadOnly Property PauseStart() As String
        Get
            Return Util.DictionaryGet(moTerms, "Start Pause", "The meeting will begin shortly...")
        End Get
    End Property

    <Terminology("Executive Session Pause", "Text to display when the Meeting goes into Executive Session")> Public ReadOnly Property PauseExecutiveSession() As String
        Get
            Return Util.DictionaryGet(moTerms, "Executive Session Pause", "This meeting is in Executive Session and will return shortly...")
        End Get
    End Property


#End Region

#Region "Methods"

    ''' <summary>
    ''' Empties only moTerms. Afterwards every property returns its fallback, and FindTerm returns
    ''' its sNotFoundValue for every key.
    ''' </summary>
    Public Sub Clear()
        moTerms.Clear()
    End Sub


    Public Sub New()
        ' Created with the default comparer, so a key must match exactly, including case: an entry
        ' stored under "public agenda" is not found by PublicAgenda.
        moTerms = New Dictionary(Of String, String)
        moPlurals = New Dictionary(Of String, String)
    End Sub

    ''' <summary>
    ''' Looks up keys that have no property of their own, through the same moTerms lookup. If the
    ''' caller passes no fallback, a missing key gives the literal "TERM NOT FOUND", and that text
    ''' then appears in the output as is.
    ''' </summary>
    Function FindTerm(sOriginalName As String, Optional sNotFoundValue As String = "TERM NOT FOUND") As String
        Return Util.DictionaryGet(moTerms, sOriginalName, sNotFoundValue)
    End Function

#End Region
End Class
