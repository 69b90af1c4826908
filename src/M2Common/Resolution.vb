''' <summary>
''' Read-only wrapper over a resolution row that exposes its ID, title and short title, with no
''' setters, so nothing here changes the row. Load wraps a sequence of rows into an eagerly built
''' array of Resolution objects sharing one DataPool.
''' </summary>
Public Class Resolution
    Inherits EnhancedDataSet

    Public Shared Function Load(ByVal oRows As IEnumerable(Of M2Common.LiteModel.ResolutionRow), ByVal oData As M2Common.DataPool) As IEnumerable(Of Resolution)
        ' ToArray creates each wrapper once, immediately, instead of on every enumeration.
        Return (From r In oRows Select New Resolution(r, oData)).ToArray
    End Function

#Region " convenience "
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal oRow As M2Common.LiteModel.ResolutionRow, ByVal oPool As M2Common.DataPool)
        MyBase.New(oRow, oPool)
    End Sub

    ''' <summary>
    ''' Typed view of the base class's PrimaryRow; the ID and title properties read through it.
    ''' </summary>
    Private ReadOnly Property ResolutionRow As M2Common.LiteModel.ResolutionRow
        Get
            Return Me.PrimaryRow
        End Get
    End Property

    Public ReadOnly Property ResolutionID As Integer ' PK
        Get
            Return Me.ResolutionRow.ResolutionID
        End Get
    End Property

    Public ReadOnly Property Title As String
        Get
            Return Me.ResolutionRow.Title
        End Get
    End Property

    Public ReadOnly Property ShortTitle As String
        Get
            Return Me.ResolutionRow.ShortTitle
        End Get
    End Property
#End Region

End Class
