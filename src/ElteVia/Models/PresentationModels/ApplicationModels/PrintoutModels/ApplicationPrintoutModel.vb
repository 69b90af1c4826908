' Flattens an application's internal detail, its review and a link into a printable snapshot. The
' constructor copies the scalar fields and builds a prefixed display ID. It turns each collection
' into an array, so printing works on fixed copies.
Namespace Models.PresentationModels.ApplicationModels.PrintoutModels
  Public Class ApplicationPrintoutModel
    Public Property Prefix As String
    Public Property ID As String
    Public Property Occupation As String
    Public Property CompanyName As String
    Public Property Position As String
    Public Property AvailabilityDetails As String
    Public Property EducationAndExperience As String
    Public Property CreatedDate As DateTime
    Public Property URL As String

    Public Property Attachments As IEnumerable(Of ApplicationAttachmentInternalModel)

    Public Property Qualifications As IEnumerable(Of ApplicationQualificationRemarkModel)

    Public Property AppointmentDetails As ApplicationAppointmentSummary()

    Sub New(Model As ApplicationDetailInternalModel,
            Review As VoteModels.ReviewModel,
            ApplicationURL As String)
      Prefix = Model.Prefix
      ' Reads the Prefix set just above, so the order matters. For example, Prefix "AP" with
      ' ApplicationID 17 gives "AP17".
      ID = $"{Prefix}{Model.ApplicationID}"
      Occupation = Model.Occupation
      CompanyName = Model.CompanyName
      Position = Model.Position
      AvailabilityDetails = Model.AvailabilityDetails
      EducationAndExperience = Model.EducationAndExperience
      URL = ApplicationURL
      CreatedDate = Model.CreatedDate
      Attachments = Model.Attachments.ToArray
      Qualifications = Model.Qualifications.ToArray
      ' The appointment summaries come from the review, not from Model.
      AppointmentDetails = ApplicationAppointmentSummary.Create(Review).ToArray
    End Sub
  End Class
End Namespace
