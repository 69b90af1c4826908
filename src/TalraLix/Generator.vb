' Containers for the results of document generation. GeneratorOutput carries a generated Aspose
' document with bookmark page numbers, and GeneratorException carries a message-only failure.
' GeneratorPacketOutput holds a merged packet, its metadata and any error text, and writes them to
' disk through SavePacket and SaveMetaData. Its constructor also copies the appendix page numbers
' of every non-deleted agenda and minutes item into a private table, which GetItemPageNumber
' queries later.
Imports Aspose.Words
Imports Aspose.Words.DocumentBuilder
Imports Aspose.Words.Tables
Imports Aspose.Words.Markup
#Const _READER_INSTALLED_ = 1
Imports ceTe.BelleTor.Merger
Imports M2Common
Imports CydeVio
Imports ceTe.BelleTor
Imports System.Collections.Concurrent
Imports Aspose.Words.Saving
Imports LMDocx = CydeVio.DocxConverter

Public Class GeneratorOutput

    Public GeneratedDocument As Aspose.Words.Document
    Public BookmarkPageNumbers As Dictionary(Of String, Integer)

End Class

Public Class GeneratorException
    Inherits Exception

    Public Sub New(ByVal sMessage As String)
        MyBase.New(sMessage)
    End Sub

End Class

''' <summary>
''' Page numbers are copied when the packet output is constructed, so later changes to the DB rows
''' do not show up in GetItemPageNumber.
''' </summary>
Public Class GeneratorPacketOutput
    Private moPacket As ceTe.BelleTor.Merger.MergeDocument
    Private moMetaData As New PacketMetaData
    Private msError As String
    ''' <summary>
    ''' One row per agenda or minutes item. The unused ID column holds 0, and the four page columns
    ''' hold the item's appendix page numbers for the full, public, board and staff versions.
    ''' </summary>
    Private mtPageNumbers As DataTable

    Public PageNumbersDiagnostic As PageNumDiagnostic
    Public DiagnosticInfo As String

    Public Sub New(ByVal oPacket As ceTe.BelleTor.Merger.MergeDocument, _
                   ByVal oMetaData As PacketMetaData,
                   ByVal ds As DB,
                   ByVal sError As String, Optional ByVal fPageNumbersChanged As PageNumDiagnostic = Nothing)
        moPacket = oPacket
        moMetaData = oMetaData
        msError = sError
        PageNumbersDiagnostic = fPageNumbersChanged

        'ADD PAGE NUMBER SUPPORT
        mtPageNumbers = New DataTable
        mtPageNumbers.Columns.Add("AgendaItemID", GetType(Integer))
        mtPageNumbers.Columns.Add("MinutesItemID", GetType(Integer))
        mtPageNumbers.Columns.Add("PageNumAppendix", GetType(Integer))
        mtPageNumbers.Columns.Add("PageNumPublicAppendix", GetType(Integer))
        mtPageNumbers.Columns.Add("PageNumBoardAppendix", GetType(Integer))
        mtPageNumbers.Columns.Add("PageNumStaffAppendix", GetType(Integer))

        ' Composite key: agenda item 12 becomes (12, 0) and minutes item 12 becomes (0, 12), so
        ' equal IDs in the two tables never collide. A repeated ID within one table would make
        ' Rows.Add throw.
        mtPageNumbers.PrimaryKey = New DataColumn() {mtPageNumbers.Columns("AgendaItemID"), _
                                                    mtPageNumbers.Columns("MinutesItemID")}

        For Each oAIR As DB_1_0.AgendaItemRow In ds.AgendaItem
            ' Fields of deleted rows cannot be read, so these rows are skipped and have no page
            ' numbers.
            If oAIR.RowState = DataRowState.Deleted Then Continue For
            Dim iPageNumAppendix As Integer
            ' Null page numbers are stored as 0, the same value GetItemPageNumber returns for an
            ' unknown item.
            If Not oAIR.IsPageNumAppendixNull Then iPageNumAppendix = oAIR.PageNumAppendix Else iPageNumAppendix = 0

            Dim iPageNumPublicAppendix As Integer
            If Not oAIR.IsPageNumPublicAppendixNull Then iPageNumPublicAppendix = oAIR.PageNumPublicAppendix Else iPageNumPublicAppendix = 0

            Dim iPageNumBoardAppendix As Integer
            If Not oAIR.IsPageNumBoardAppendixNull Then iPageNumBoardAppendix = oAIR.PageNumBoardAppendix Else iPageNumBoardAppendix = 0

            Dim iPageNumStaffAppendix As Integer
            If Not oAIR.IsPageNumStaffAppendixNull Then iPageNumStaffAppendix = oAIR.PageNumStaffAppendix Else iPageNumStaffAppendix = 0

            mtPageNumbers.Rows.Add(New Object() {oAIR.AgendaItemID,
                                                 0,
                                                 iPageNumAppendix,
                                                 iPageNumPublicAppendix,
                                                 iPageNumBoardAppendix,
                                                 iPageNumStaffAppendix})
        Next

        For Each oMIR As DB_1_0.MinutesItemRow In ds.MinutesItem
            If oMIR.RowState = DataRowState.Deleted Then Continue For
            Dim iPageNumAppendix As Integer
            If Not oMIR.IsPageNumAppendixNull Then iPageNumAppendix = oMIR.PageNumAppendix Else iPageNumAppendix = 0

            Dim iPageNumPublicAppendix As Integer
            If Not oMIR.IsPageNumPublicAppendixNull Then iPageNumPublicAppendix = oMIR.PageNumPublicAppendix Else iPageNumPublicAppendix = 0

            Dim iPageNumBoardAppendix As Integer
            If Not oMIR.IsPageNumBoardAppendixNull Then iPageNumBoardAppendix = oMIR.PageNumBoardAppendix Else iPageNumBoardAppendix = 0

            Dim iPageNumStaffAppendix As Integer
            If Not oMIR.IsPageNumStaffAppendixNull Then iPageNumStaffAppendix = oMIR.PageNumStaffAppendix Else iPageNumStaffAppendix = 0

            ' Minutes items go in with AgendaItemID 0, the mirror of the agenda rows above.
            mtPageNumbers.Rows.Add(New Object() {0,
                                                 oMIR.MinutesItemID,
                                                 iPageNumAppendix,
                                                 iPageNumPublicAppendix,
                                                 iPageNumBoardAppendix,
                                                 iPageNumStaffAppendix})
        Next
    End Sub

    ''' <summary>
    ''' Empty when generation reported no errors; otherwise the collected text is prefixed with a
    ''' warning for the user.
    ''' </summary>
    Public ReadOnly Property ErrorMessage() As String
        Get
            If Util.Empty(msError) Then
                Return ""
            Else
                Return "The following errors occured during generation. You may need to check the document for errors." + vbCrLf + vbCrLf + msError
            End If
        End Get
    End Property

    Public Sub SavePacket(ByVal sPath As String)
        BelleTorUtil.SaveDocWithTemp(moPacket, sPath)
    End Sub

    Public Sub SaveMetaData(ByVal sPath As String)
        PacketMetaData.Serialize(sPath, moMetaData)
    End Sub

    ''' <summary>
    ''' Pass 0 for whichever ID does not apply. sPageNumCol must name a column of the table, such as
    ''' "PageNumPublicAppendix".
    ''' </summary>
    Public Function GetItemPageNumber(ByVal iAgendaItemID As Long, ByVal iMinutesItemID As Long, ByVal sPageNumCol As String) As Integer
        Dim oRow As DataRow = Util.FindRow(mtPageNumbers, _
                                           "AgendaItemID=" & iAgendaItemID & " AND MinutesItemID=" & iMinutesItemID, Nothing, DataViewRowState.CurrentRows)
        ' An unknown item yields 0 rather than an error.
        If oRow Is Nothing Then Return 0

        Dim oVal As Object = oRow(sPageNumCol)
        If Convert.IsDBNull(oVal) Then Return 0
        Return CType(oVal, Integer)
    End Function

    Public ReadOnly Property MergeDocument() As MergeDocument
        Get
            Return moPacket
        End Get
    End Property
End Class
