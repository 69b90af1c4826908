' Exposes template usage rows through the ITemplateUsage abstraction. The table hands out its rows
' as ITemplateUsage, and each row maps its key, table kind, template and report name onto the
' interface members.
Option Strict Off
Option Explicit On

Imports M2Common.Model.Abstraction

Partial Public Class DB_1_0

    Partial Public Class TemplateUsageDataTable

        ''' <summary>
        ''' The usages (report name and template) as ITemplateUsage, for ITemplate.GetUsageRow;
        ''' the sister of TemplateDataTable.GetITemplates.
        ''' </summary>
        Public Function GetITemplateUsages() As IEnumerable(Of ITemplateUsage)
            ' OfType turns each TemplateUsageRow into ITemplateUsage, which the row implements
            ' below.
            Return Me.FindTableRows(Of TemplateUsageRow)("", "", DataViewRowState.CurrentRows).OfType(Of ITemplateUsage)()
        End Function

    End Class

    Partial Public Class TemplateUsageRow
        Implements ITemplateUsage

        Public ReadOnly Property ID() As Long Implements IDataRow.ID
            Get
                ' The usage's own key column serves as the generic row ID.
                Return TemplateUsageID
            End Get
        End Property

        Public ReadOnly Property TableType() As M2Table Implements IDataRow.TableType
            Get
                Return M2Table.TemplateUsage
            End Get
        End Property

        Private ReadOnly Property ITemplateUsage_Template() As ITemplate Implements ITemplateUsage.Template
            Get
                ' The related TemplateRow is returned as the usage's ITemplate.
                Return TemplateRow
            End Get
        End Property

        Private ReadOnly Property ITemplateUsage_ReportName() As String Implements ITemplateUsage.ReportName
            Get
                ' A null ReportName column reads as an empty string rather than reaching the typed
                ' getter.
                If IsReportNameNull() Then Return String.Empty
                Return ReportName
            End Get
        End Property

    End Class

End Class
