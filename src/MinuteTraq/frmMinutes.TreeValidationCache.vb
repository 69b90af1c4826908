' Part of the minutes form's tree validation cache, which reads minutes item rows from a dataset
' it keeps. CreatePopulatedCache builds the cache for a minutes ID and dataset and calls
' PopulateSectionChildren before returning it.
Imports MinuteTraq.MTCUtil
Imports MinuteTraq.MTCUtil.StandardUtil
Imports MinuteTraq.ConnectionManager.Utilization
Imports LM.Libraries.Local.IO
Imports MinutetraqGPTransferUtility
Imports MinuteTraq.MinuteTraqService
Imports Infragistics.Win.UltraWinTree
Imports MinuteTraq.GarnoDor.Controls
Imports M2Common.Model.Abstraction
Imports LM.Auth.AuthIntegration
Imports M2Common
Imports System.Collections.Generic
Imports MinuteTraq.AgendaImportConstants
Imports MinuteTraqMisc
Imports M2Common.DB_1_0

Partial Public Class frmMinutes
    Inherits Global.MinuteTraq.GarnoDor.Controls.Form
    Implements IEBVoteRefresher
    Implements IDiagnosticScriptHandler
    Implements IFormWithOutline
    Implements ITimestamperForm
    Implements IMeetingCancelInterop
    Partial Public Class TreeValidationCache
        Private _ds As M2Common.DB
        ''' <summary>
        ''' Returns the child rows of parentid and replaces each child of type 70 or 100 with its
        ''' own children, recursively. For example, parent 5 with child A of type 10 and child B of
        ''' type 70, where B has child C, yields A and C.
        ''' </summary>
        Private Function GetChildrenIDs(ByVal parentid As Long) As List(Of MinutesItemRow)
            Dim rv As New List(Of MinutesItemRow)
            For Each row As MinutesItemRow In _ds.MinutesItem.Select(String.Format("ParentItemID = {0}", parentid))
                If row.MinutesItemTypeID = 70 OrElse row.MinutesItemTypeID = 100 Then
                    rv.AddRange(GetChildrenIDs(row.MinutesItemID))
                Else
                    rv.Add(row)
                End If
            Next
            Return rv
        End Function
        Public Shared Function CreatePopulatedCache(ByVal minutesID As Integer, ByVal ds As M2Common.DB) As TreeValidationCache
            Dim rv As New TreeValidationCache(minutesID, ds)
            rv.PopulateSectionChildren()
            Return rv
        End Function
    End Class

End Class
