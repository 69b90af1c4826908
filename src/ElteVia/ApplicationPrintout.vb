' Builds the models handed to the printing layer for an application printout or an appointment
' printout. ApplicationAppointmentSummary counts each department's votes in a ReviewModel, one
' summary per recommendation. WorkflowStepSummary turns workflow list items into a reviewer name,
' description, status and date. PrintableApplication and PrintableAppointment implement
' IPrintable: each supplies the template through BaseDocument, a title, and a file name per output
' format, and PrintableApplication also returns attachments loaded up front. Set the data
' properties (Application, Applicant, Agency, Appointee) before reading titles or file names,
' because those getters use them directly.
Imports M2Common
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.PrintingModels
Imports ElteVia.Models.PresentationModels.ApplicationModels.VoteModels
Imports ElteVia.PresentationModels.UserModels

Public Class ApplicationAppointmentSummary
    ''' <summary>
    ''' Every department vote from every review step, flattened in the constructor and not limited
    ''' to one department, so each count filters by department ID.
    ''' </summary>
    Private mVotes As DepartmentVoteModel()

    ''' <summary>
    ''' Copied from the recommendation passed to the constructor; both vote counts match against
    ''' this department's ID.
    ''' </summary>
    Property Department As MinuteTraqMisc.LookupModels.MeetingGroupLookupModel
    ''' <summary>
    ''' Counts the flattened votes whose Department.ID equals the recommendation's department and
    ''' whose nullable Vote is True; unset votes count toward neither total. Example: votes True,
    ''' True, False, Nothing for that department give VotesFor 2 and VotesAgainst 1.
    ''' </summary>
    Property VotesFor As Integer
    ''' <summary>
    ''' Counted like VotesFor but for False, so VotesFor plus VotesAgainst can be lower than the
    ''' number of votes the department has.
    ''' </summary>
    Property VotesAgainst As Integer
    ''' <summary>
    ''' Set with GetValueOrDefault, so an unset recommendation gives the enum's zero value instead
    ''' of throwing.
    ''' </summary>
    Property FinalRecommendation As Recommendation

    ''' <summary>
    ''' Create a model from the review detail model along with a recommendation model 
    ''' </summary>
    ''' <param name="review"></param>
    ''' <param name="recommendation"></param>
    Sub New(review As ReviewModel, recommendation As DepartmentRecommendationModel)
        'Department on the recommendation assuming they match
        Me.Department = recommendation.Department

        'None appointments also have the below defined
        Me.mVotes = review.StepsReview.SelectMany(Function(s) s.Departments).ToArray()
        'Votes that are for this department
        Me.VotesFor = Me.mVotes.Where(Function(v) v.Department.ID = recommendation.Department.ID _
                                      AndAlso v.Vote.HasValue AndAlso v.Vote.Value).Count()
        'Votes that are against this department
        Me.VotesAgainst = Me.mVotes.Where(Function(v) v.Department.ID = recommendation.Department.ID _
                                      AndAlso v.Vote.HasValue AndAlso Not v.Vote.Value).Count()

        'Final decision value
        Me.FinalRecommendation = recommendation.Recommendation.GetValueOrDefault()
    End Sub


    ''' <summary>
    ''' Factory method that will create a list of ApplicaitonAppointmentSummary objects based on a given vote detail
    ''' </summary>
    ''' <param name="model"></param>
    ''' <returns></returns>
    Shared Function Create(model As ReviewModel) As IEnumerable(Of ApplicationAppointmentSummary)
        ''no data
        If model Is Nothing OrElse model.StepsRecommendation Is Nothing Then
            ' A missing model or StepsRecommendation gives an empty list. Otherwise the result is
            ' a lazy Select, so every enumeration builds new summaries, one per recommendation,
            ' and each one scans all review steps.
            Return New List(Of ApplicationAppointmentSummary)
        End If

        'extract data
        Return model.StepsRecommendation.Select(Function(s) New ApplicationAppointmentSummary(model, s))
    End Function
End Class

Public Class PrintableApplication
    Implements IPrintable
    Implements PrintingModels.IWithDownloadableAttachments

    Property Application As Models.PresentationModels.ApplicationModels.PrintoutModels.ApplicationPrintoutModel
    Property Applicant As PrintableUser
    Property Workflow As WorkflowStepSummary()
    Property CustomFields As Object

    ''' <summary>
    ''' Reads straight from Application, so Application must be assigned first.
    ''' </summary>
    ReadOnly Property Attachments As IEnumerable(Of Models.PresentationModels.ApplicationModels.ApplicationAttachmentInternalModel)
        Get
            Return Me.Application.Attachments
        End Get
    End Property

    Property BaseDocument As MinuteTraqMisc.LookupModels.DataFileLookup Implements IPrintable.BaseDocument
    Private mIncludeAttachments As Boolean
    ''' <summary>
    ''' Copied with ToArray in the constructor, so later changes to the caller's sequence are not
    ''' seen; a Nothing sequence makes the constructor throw.
    ''' </summary>
    Private mDownloadAttachments As MinuteTraqMisc.DownloadFileDataModel()

    ''' <summary>
    ''' The Id of the template being used to print the application.
    ''' </summary>
    ''' <param name="TemplateID"></param>
    Sub New(TemplateID As Integer, IncludeAttachments As Boolean, downloadAttachments As IEnumerable(Of MinuteTraqMisc.DownloadFileDataModel))
        Me.BaseDocument = New MinuteTraqMisc.LookupModels.DataFileLookup With {.ID = TemplateID, .DataFileType = MinuteTraqMisc.Enums.DataFileType.Template}
        Me.mDownloadAttachments = downloadAttachments.ToArray()
        Me.mIncludeAttachments = IncludeAttachments
    End Sub

    ReadOnly Property PrintoutTitle As String Implements IPrintable.PrintoutTitle
        Get
            Return Me.Application.ID
        End Get
    End Property

    ''' <summary>
    ''' Reads both Application.ID and the applicant's names, so Application and Applicant must be
    ''' set.
    ''' </summary>
    ReadOnly Property PrintoutFilename(Format As MimeTypes) As String Implements IPrintable.PrintoutFilename
        Get
            ' The {1} slot is empty, so the name is ID, space, first name, space, last name, a dot
            ' and the MimeTypes member name: ID A12 with Jane Doe gives "A12 Jane Doe." plus that
            ' name. The Aggregate below then removes every character in
            ' Path.GetInvalidFileNameChars, so a slash in the ID disappears.
            Dim NewName As String = String.Format("{0}{1} {2} {3}.{4}", Me.Application.ID, "", Me.Applicant.FirstName, Me.Applicant.LastName, [Enum].GetName(GetType(MimeTypes), Format))

            'Remove any invalid chars
            Return System.IO.Path.GetInvalidFileNameChars().Aggregate(NewName, Function(c, i) c.Replace(CChar(i), ""))
        End Get
    End Property

    Public Function GetAttachments() As MinuteTraqMisc.DownloadFileDataModel() Implements IWithDownloadableAttachments.GetAttachments
        ' If attachments were not requested, an empty array is returned even when some were
        ' supplied. Otherwise the array copied at construction is returned.
        If Not mIncludeAttachments Then Return {}

        Return mDownloadAttachments
    End Function
End Class

Public Class WorkflowStepSummary
    Property ReviewerName As String
    Property Description As String
    Property Status As WorkflowStepStatus
    Property [Date] As DateTime?

    Sub New(item As Models.PresentationModels.WorkflowModels.WorkflowApplicationListItemModel)
        Me.ReviewerName = GetReviewerName(item)
        Me.Description = item.Description
        Me.Status = item.Status
        Me.Date = item.StatusUpdated
    End Sub

    ''' <summary>
    ''' Uses the first one present: the reviewing user's name, then the reviewing department's name,
    ''' then for a special destination either the BoardMember enum name or the approvers' department
    ''' name. Anything else gives an empty string.
    ''' </summary>
    Private Function GetReviewerName(item As Models.PresentationModels.WorkflowModels.WorkflowApplicationListItemModel) As String
        'Show the name of the reviewing user
        If item.ReviewerUser IsNot Nothing Then
            Return item.ReviewerUser.Name
        End If

        'Show the name of the reviewing Committee
        If item.ReviewerDepartment IsNot Nothing Then
            Return item.ReviewerDepartment.Name
        End If

        'Show the name of an appointments application
        If item.ReviewerSpecialDestination IsNot Nothing Then
            If item.ReviewerSpecialDestination.Value = WorkflowSpecialDestination.BoardMember Then
                Return item.ReviewerSpecialDestination.Value.ToString()
            End If

            ' Any special destination other than BoardMember falls back to the approvers'
            ' department, and to an empty string if that is also missing.
            If item.ApproversDepartment IsNot Nothing Then
                Return item.ApproversDepartment.Name
            End If
        End If

        'by default there is nothing
        Return String.Empty
    End Function

    Shared Function Create(application As Models.PresentationModels.ApplicationModels.ApplicationDetailInternalModel) As IEnumerable(Of WorkflowStepSummary)
        ' The application and its WorkflowSteps are used directly, so both must be set. The lazy
        ' Select builds new summaries each time it is enumerated.
        Return application.WorkflowSteps.Select(Function(s) New WorkflowStepSummary(s))
    End Function
End Class

Public Class PrintableAppointment
    Implements IPrintable

    Private _PrintoutTemplate As MinuteTraqMisc.LookupModels.DataFileLookup

    Property ApplicationName As String
    Property Appointee As PrintableUser
    Property Agency As PresentationModels.AgencyModels.AgencyDetailView
    ''' <summary>
    ''' Read again on every access, so two reads during one document build can differ; the value is
    ''' the machine's local time.
    ''' </summary>
    ReadOnly Property DocGenerated As DateTime
        Get
            Return DateTime.Now
        End Get
    End Property

    Property Boards As Models.PresentationModels.AppointmentModels.Printout.AppointmentsPrintoutItemModel()

    ReadOnly Property PrintoutTitle As String Implements IPrintable.PrintoutTitle
        Get
            ' Agency must be set before the title is read.
            Return Me.Agency.Name & " Appointments"
        End Get
    End Property

    Property BaseDocument As MinuteTraqMisc.LookupModels.DataFileLookup Implements IPrintable.BaseDocument
        Get
            Return _PrintoutTemplate
        End Get
        Set(value As MinuteTraqMisc.LookupModels.DataFileLookup)
            _PrintoutTemplate = value
        End Set
    End Property

    ReadOnly Property PrintoutFilename(Format As MimeTypes) As String Implements IPrintable.PrintoutFilename
        Get
            ' The space after ApplicationName is added only when Util.IsNullOrEmptyOrWhitespace
            ' reports the name as not blank. "Parks" with Jane Doe gives "Parks Jane Doe.", and a
            ' blank name gives "Jane Doe."; the format's MimeTypes name follows, and then invalid
            ' file-name characters are removed.
            Dim NewName As String = String.Format("{0}{1}{2} {3}.{4}", Me.ApplicationName, If(Util.IsNullOrEmptyOrWhitespace(Me.ApplicationName), "", " "), Me.Appointee.FirstName, Me.Appointee.LastName, [Enum].GetName(GetType(MimeTypes), Format))

            'Remove any invalid chars
            Return System.IO.Path.GetInvalidFileNameChars().Aggregate(NewName, Function(c, i) c.Replace(i, ""))
        End Get
    End Property
End Class
