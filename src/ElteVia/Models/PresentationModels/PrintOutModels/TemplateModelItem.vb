' One template item for print-outs: its ID, name, a grouping string and an inactive flag, all
' read-only.
Namespace Models.PresentationModels.PrintOutModels
    Public Class TemplateModelItem

        Private ReadOnly mID As Integer
        Private ReadOnly mName As String
        Private ReadOnly mGroupBy As String
        ''' <summary>
        ''' Defaults to False, so an item counts as active unless this flag is set.
        ''' </summary>
        Private ReadOnly mInactive As Boolean
        Public ReadOnly Property ID As Integer
            Get
                Return mID
            End Get
        End Property
        Public ReadOnly Property Name As String
            Get
                Return mName
            End Get
        End Property

        ''' <summary>
        ''' Returns the stored grouping string unchanged, with no parsing or check here.
        ''' </summary>
        Public ReadOnly Property GroupBy As String
            Get
                Return mGroupBy
            End Get
        End Property

        Public ReadOnly Property Inactive As Boolean
            Get
                Return mInactive
            End Get
        End Property
    End Class
End Namespace
