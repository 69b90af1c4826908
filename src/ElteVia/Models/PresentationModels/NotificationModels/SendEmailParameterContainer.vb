' Bundles everything needed to send one e-mail: recipients, reply-to address, subject, body,
' sender name and an optional named attachment. One constructor takes a single address and the
' optional extras. The other joins an array of addresses with semicolons and forwards to the
' first, leaving every extra as Nothing. Both constructors are Friend, and no value can change
' after construction.
Namespace Models.PresentationModels.NotificationModels

    Public Class SendEmailParameterContainer
        ''' <summary>
        ''' When built from an array, this holds the addresses separated by ";", for example {"A",
        ''' "B"} becomes "A;B", so code that splits it must use the same separator.
        ''' </summary>
        Private ReadOnly mToEmail As String
        Private ReadOnly mReplyToEmail As String
        Private ReadOnly mSubject As String
        Private ReadOnly mBody As String
        Private ReadOnly mAttachmentName As String
        Private ReadOnly mFromName As String
        ''' <summary>
        ''' Attachment and AttachmentName are stored independently, and nothing here requires both
        ''' or neither.
        ''' </summary>
        Private ReadOnly mAttachment As Byte()

        ''' <summary>
        ''' Creates parameter container for single recipient that doesn't require property distribution logic
        ''' </summary>
        Friend Sub New(ToEmail As String, Subject As String, Body As String, Optional ReplyToEmail As String = Nothing, Optional AttachmentName As String = Nothing, Optional Attachment As Byte() = Nothing, Optional FromName As String = Nothing)
            ' Omitted optional arguments arrive as Nothing, so missing extras are stored as
            ' Nothing rather than as empty strings.
            mToEmail = ToEmail
            mSubject = Subject
            mBody = Body
            mAttachmentName = AttachmentName
            mAttachment = Attachment
            mReplyToEmail = ReplyToEmail
            mFromName = FromName
        End Sub

        ''' <summary>
        ''' Creates parameter container for multiple recipients, email will be sent to each recipient with BCC, requires property distribution logic is processed in RuleBasedNotificationSender
        ''' </summary>
        Friend Sub New(ToEmail As String(), Subject As String, Body As String)
            ' String.Join throws ArgumentNullException when ToEmail is Nothing. An empty array
            ' gives an empty string, and Nothing elements become empty entries between the
            ' separators.
            Me.New(String.Join(";", ToEmail), Subject, Body, Nothing, Nothing, Nothing, Nothing)
        End Sub

        Public ReadOnly Property ToEmail As String
            Get
                Return mToEmail
            End Get
        End Property
        Public ReadOnly Property ReplyToEmail As String
            Get
                Return mReplyToEmail
            End Get
        End Property
        Public ReadOnly Property Subject As String
            Get
                Return mSubject
            End Get
        End Property
        Public ReadOnly Property Body As String
            Get
                Return mBody
            End Get
        End Property
        Public ReadOnly Property FromName As String
            Get
                Return mFromName
            End Get
        End Property
        Public ReadOnly Property AttachmentName As String
            Get
                Return mAttachmentName
            End Get
        End Property
        Public ReadOnly Property Attachment As Byte()
            Get
                Return mAttachment
            End Get
        End Property
    End Class

End Namespace
