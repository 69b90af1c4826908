' Defines a typed DataSet with one table of print jobs keyed by a GUID string, plus a row class
' whose properties convert between the stored column types and .NET types. A row is made with
' NewPrintJobRow, filled, then added with AddPrintJobRow, and FindByJobGUID looks it up by the
' key. The three date columns have no default and stay DBNull until set. A second small class
' checks the machine's installed printers for one fixed name.
Imports System.ComponentModel

Namespace PDFPrinting

    ''' <summary>
    ''' The PDF inbox's jobs (PDFPrintManager.PrintJobs), kept as XML in the manager's folder: each
    ''' PDF received from the printer or made by a batch conversion, when it started and finished,
    ''' whether it succeeded, and when it was used (Processed).
    ''' </summary>
    <DesignerCategory("code"), Serializable()>
    Partial Public Class PrintJobData
        Inherits DataSet

        ''' <summary>
        ''' Created once in the constructor and never replaced, so PrintJob returns the same table
        ''' that sits in Tables.
        ''' </summary>
        Private mtablePrintJob As PrintJobDataTable

        Public Sub New()
            MyBase.New("PrintJobData")
            mtablePrintJob = New PrintJobDataTable()
            ' Without this the table would sit outside the DataSet, and anything read or written
            ' through the set would miss its rows.
            Tables.Add(mtablePrintJob)
        End Sub

        Public ReadOnly Property PrintJob() As PrintJobDataTable
            Get
                Return mtablePrintJob
            End Get
        End Property

        Public Class PrintJobDataTable
            Inherits TypedTableBase(Of PrintJobRow)

            Public Sub New()
                MyBase.New()
                ' Rows read from XML go to the table whose name matches their element, so this
                ' name ties stored rows to this table.
                TableName = "PrintJob"
                Columns.Add("JobGUID", GetType(String))
                ' Stored as a Byte, and the JobType property converts to and from PrintJobType, so
                ' enum values must fit in 0 to 255 or CByte overflows.
                Columns.Add("JobType", GetType(Byte))
                Columns.Add("Created", GetType(Date))
                Columns.Add("Finished", GetType(Date))
                Columns.Add("Successful", GetType(Boolean))
                Columns.Add("Processed", GetType(Date))
                Columns.Add("Title", GetType(String))
                Columns.Add("Path", GetType(String))
                Columns.Add("SourcePath", GetType(String))
                Columns.Add("PageCount", GetType(Integer))
                Columns.Add("FileSize", GetType(Long))
                Columns.Add("ErrorMessage", GetType(String))
                ' These defaults let the Successful, PageCount and FileSize getters cast a newly
                ' made row without meeting DBNull. Created, Finished and Processed have no
                ' default, so their getters fail until a value is set.
                Columns("Successful").DefaultValue = False
                Columns("PageCount").DefaultValue = 0
                Columns("FileSize").DefaultValue = 0L
                ' The primary key disallows null and duplicates, so adding a second row with the
                ' same GUID throws. It is also what Rows.Find in FindByJobGUID searches.
                PrimaryKey = New DataColumn() {Columns("JobGUID")}
            End Sub

            Public Function FindByJobGUID(ByVal JobGUID As String) As PrintJobRow
                ' Returns Nothing when no row has the GUID. The cast to PrintJobRow holds because
                ' NewRowFromBuilder makes every row of this table one.
                Return CType(Rows.Find(JobGUID), PrintJobRow)
            End Function

            Public Function NewPrintJobRow() As PrintJobRow
                ' The row is detached: it takes the column defaults but is not in the table, and
                ' FindByJobGUID cannot see it until AddPrintJobRow.
                Return CType(NewRow(), PrintJobRow)
            End Function

            Public Sub AddPrintJobRow(ByVal oRow As PrintJobRow)
                Rows.Add(oRow)
            End Sub

            Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
                ' This override is why NewRow and rows loaded into the table are PrintJobRow
                ' instances rather than plain DataRow.
                Return New PrintJobRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(PrintJobRow)
            End Function
        End Class

        Public Class PrintJobRow
            Inherits DataRow

            Friend Sub New(ByVal builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property JobGUID() As String
                Get
                    Return CStr(Me("JobGUID"))
                End Get
                Set(ByVal value As String)
                    Me("JobGUID") = value
                End Set
            End Property

            Public Property JobType() As PrintJobType
                Get
                    ' Reads the stored Byte back as the enum; on a row whose JobType was never
                    ' set, DBNull fails the conversion.
                    Return CType(Me("JobType"), PrintJobType)
                End Get
                Set(ByVal value As PrintJobType)
                    Me("JobType") = CByte(value)
                End Set
            End Property

            Public Property Created() As Date
                Get
                    ' Throws on DBNull since the column has no default, so set Created before
                    ' reading it; Finished below behaves the same way.
                    Return CDate(Me("Created"))
                End Get
                Set(ByVal value As Date)
                    Me("Created") = value
                End Set
            End Property

            Public Property Finished() As Date
                Get
                    Return CDate(Me("Finished"))
                End Get
                Set(ByVal value As Date)
                    Me("Finished") = value
                End Set
            End Property

            Public Property Successful() As Boolean
                Get
                    Return CBool(Me("Successful"))
                End Get
                Set(ByVal value As Boolean)
                    Me("Successful") = value
                End Set
            End Property

            Public Property Processed() As Date
                Get
                    ' CDate throws when Processed is DBNull, so check IsProcessed first.
                    Return CDate(Me("Processed"))
                End Get
                Set(ByVal value As Date)
                    Me("Processed") = value
                End Set
            End Property

            ''' <summary>
            ''' True once the PDF was used (attached, opened by a batch's caller).
            ''' </summary>
            Public ReadOnly Property IsProcessed() As Boolean
                Get
                    Return Not IsNull("Processed")
                End Get
            End Property

            Public Property Title() As String
                Get
                    ' DBNull reads back as an empty string, so callers cannot tell an unset title
                    ' from an empty one; Path, SourcePath and ErrorMessage work the same.
                    Return If(IsNull("Title"), String.Empty, CStr(Me("Title")))
                End Get
                Set(ByVal value As String)
                    Me("Title") = value
                End Set
            End Property

            Public Property Path() As String
                Get
                    Return If(IsNull("Path"), String.Empty, CStr(Me("Path")))
                End Get
                Set(ByVal value As String)
                    Me("Path") = value
                End Set
            End Property

            Public Property SourcePath() As String
                Get
                    Return If(IsNull("SourcePath"), String.Empty, CStr(Me("SourcePath")))
                End Get
                Set(ByVal value As String)
                    Me("SourcePath") = value
                End Set
            End Property

            Public Property PageCount() As Integer
                Get
                    Return CInt(Me("PageCount"))
                End Get
                Set(ByVal value As Integer)
                    Me("PageCount") = value
                End Set
            End Property

            Public Property FileSize() As Long
                Get
                    Return CLng(Me("FileSize"))
                End Get
                Set(ByVal value As Long)
                    Me("FileSize") = value
                End Set
            End Property

            Public Property ErrorMessage() As String
                Get
                    Return If(IsNull("ErrorMessage"), String.Empty, CStr(Me("ErrorMessage")))
                End Get
                Set(ByVal value As String)
                    Me("ErrorMessage") = value
                End Set
            End Property
        End Class
    End Class

    ''' <summary>
    ''' The MinuteTraq PDF printer (a printer driver that other programs print to): whether it is
    ''' installed on this machine, by its printer name.
    ''' </summary>
    Public Class CDI
        ''' <summary>
        ''' Matched without regard to case against each installed printer's name, so the driver must
        ''' be installed under exactly this name apart from case.
        ''' </summary>
        Public Const PrinterName As String = "MinuteTraq PDF"

        Public ReadOnly Property IsInstalled() As Boolean
            Get
                Try
                    For Each sName As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                        If String.Compare(sName, PrinterName, True) = 0 Then Return True
                    Next
                Catch ex As Exception
                    ' No printing system: no printer.
                End Try
                ' Reached when the printer list is empty, holds no match, or could not be read.
                Return False
            End Get
        End Property
    End Class
End Namespace
