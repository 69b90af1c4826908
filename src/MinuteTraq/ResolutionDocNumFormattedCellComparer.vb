' Sorts grid cells by the resolution record behind each cell's row rather than by the text shown
' in the cell. Each row's ResolutionID is looked up in the ResolutionDataTable bound to the grid,
' or in the application cache if that fails. The cache's resolution comparer then orders the two
' records.
Imports M2Common.Util
Imports CoreUtil = M2Common
Imports CoreDB = M2Common.DB_1_0
Imports Infragistics.Win.UltraWinGrid
Imports System.Collections
Imports System.Collections.Generic

Public Class ResolutionDocNumFormattedCellComparer
    Implements IComparer

#Region "IComparer Implementation"

    Public Overridable Overloads Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim cell1 As UltraGridCell = CType(x, UltraGridCell)
        Dim cell2 As UltraGridCell = CType(y, UltraGridCell)

        Dim resolution1 As CoreDB.ResolutionRow
        Dim resolution2 As CoreDB.ResolutionRow
        Try
            ' Only the first cell's grid is checked for the bound table, and a null ResolutionID
            ' is looked up as 0.
            With CType(cell1.Row.Band.Layout.Grid.DataSource, CoreDB.ResolutionDataTable)
                resolution1 = .FindByResolutionID(CLng(Nz(cell1.Row.Cells("ResolutionID").Value, 0)))
                resolution2 = .FindByResolutionID(CLng(Nz(cell2.Row.Cells("ResolutionID").Value, 0)))
            End With
        Catch ex As Exception
            ' Reached when the DataSource is not a ResolutionDataTable, so the cast throws, or
            ' when either lookup throws; both IDs are then looked up again in the cache.
            resolution1 = Main.Data.Cache.Resolution.FindByResolutionID(CLng(Nz(cell1.Row.Cells("ResolutionID").Value, 0)))
            resolution2 = Main.Data.Cache.Resolution.FindByResolutionID(CLng(Nz(cell2.Row.Cells("ResolutionID").Value, 0)))
        End Try

        Return Main.Data.Cache.ResolutionComparer.Compare(resolution1, resolution2)

    End Function

#End Region

End Class
