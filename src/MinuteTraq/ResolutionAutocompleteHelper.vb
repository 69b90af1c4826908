Imports M2Common

''' <summary>
''' Suggests legislative files by title for the links grid of frmResolution: BeginAutocompleteLookup
''' waits until typing pauses, finds the files whose title holds the text and hands their IDs and
''' titles to PopulateList. The control itself shows "…" while a lookup is pending.
''' </summary>
Public Class ResolutionAutocompleteHelper
    Inherits System.Windows.Forms.Label

    Private Const CMaxResults As Integer = 25

    Private WithEvents timLookup As New System.Windows.Forms.Timer With {.Interval = 400}
    Private msPendingText As String

    Public Event PopulateList(ByVal aResolutionIDs() As Long, ByVal aResolutionTitles() As String)

    Public Sub New()
        MyBase.New()
        TextAlign = ContentAlignment.MiddleCenter
    End Sub

    ''' <summary>
    ''' Starts (or restarts) the lookup of the text; blank text looks nothing up.
    ''' </summary>
    Public Sub BeginAutocompleteLookup(ByVal sText As String)
        timLookup.Stop()
        msPendingText = If(sText, String.Empty).Trim()
        If msPendingText.Length = 0 Then
            Text = String.Empty
            Return
        End If
        Text = "…"
        timLookup.Start()
    End Sub

    Private Sub timLookup_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timLookup.Tick
        timLookup.Stop()
        Dim sText As String = msPendingText
        Try
            Dim ds As DB = Main.Data.ResolutionFind(MinuteTraqService.ResolutionFindTextFields.rftTitle, sText, String.Empty,
                                                    MinuteTraqService.ResolutionFindDateFields.rfdtAll, Date.MinValue, Date.MinValue, String.Empty,
                                                    MinuteTraqService.ResolutionFindUserFields.rfuAll, String.Empty, String.Empty, String.Empty, String.Empty,
                                                    String.Empty, String.Empty, CMaxResults, String.Empty, String.Empty, String.Empty, String.Empty)
            Dim oRows = ds.Resolution.Where(Function(r) r.RowState <> DataRowState.Deleted AndAlso Not r.IsTitleNull).OrderBy(Function(r) r.Title).ToList()
            RaiseEvent PopulateList(oRows.Select(Function(r) r.ResolutionID).ToArray(), oRows.Select(Function(r) r.Title).ToArray())
        Catch ex As Exception
            ExUtil.ExLog(ex)
        Finally
            If sText = msPendingText Then Text = String.Empty
        End Try
    End Sub

    ''' <summary>
    ''' The title of a legislative file, from the cache or else from the server; empty when none.
    ''' </summary>
    Public Function LookupTitleSync(ByVal ResolutionID As Long) As String
        Dim oRow As DB_1_0.ResolutionRow = Main.Data.Cache.Resolution.FindByResolutionID(ResolutionID)
        If oRow Is Nothing Then
            Dim ds As DB = Main.Data.ResolutionGet(ResolutionID, True)
            If ds IsNot Nothing Then oRow = ds.Resolution.FindByResolutionID(ResolutionID)
        End If
        If oRow Is Nothing OrElse oRow.IsTitleNull Then Return String.Empty
        Return oRow.Title
    End Function
End Class
