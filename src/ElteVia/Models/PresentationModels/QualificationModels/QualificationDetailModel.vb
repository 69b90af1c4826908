' Read-only details of one qualification: its ID, order number, title, description, last edit
' time, and flags for whether it can be deleted and whether it is inactive.
Namespace Models.PresentationModels.QualificationModels

    Public Class QualificationDetailModel

        Private ReadOnly mID As Integer
        ''' <summary>
        ''' Kept separate from ID, so the order number and the ID can differ.
        ''' </summary>
        Private ReadOnly mOrderNumber As Integer
        Private ReadOnly mTitle As String
        Private ReadOnly mDescription As String
        ''' <summary>
        ''' A plain Date, so an unset value reads as Date.MinValue.
        ''' </summary>
        Private ReadOnly mLastEdited As Date
        ''' <summary>
        ''' The flag is stored as given; nothing in this class works it out.
        ''' </summary>
        Private ReadOnly mIsDeletable As Boolean
        Private ReadOnly mIsInactive As Boolean

        ''' <summary>
        ''' do not remove or set protected, it's used in ModelState deserialization, which always uses 0 parameter constructor, otherwise this class will be sent as string and errors will occure
        ''' </summary>
        Friend Sub New()

        End Sub

        Public ReadOnly Property ID As Integer
            Get
                Return mID
            End Get
        End Property
        Public ReadOnly Property Title As String
            Get
                Return mTitle
            End Get
        End Property
        Public ReadOnly Property Description As String
            Get
                Return mDescription
            End Get
        End Property
        Public ReadOnly Property LastEdited As Date
            Get
                Return mLastEdited
            End Get
        End Property

        Public ReadOnly Property OrderNumber As Integer
            Get
                Return mOrderNumber
            End Get
        End Property

        Public ReadOnly Property IsDeletable As Boolean
            Get
                Return mIsDeletable
            End Get
        End Property

        Public ReadOnly Property IsInactive As Boolean
            Get
                Return mIsInactive
            End Get
        End Property
    End Class

End Namespace
