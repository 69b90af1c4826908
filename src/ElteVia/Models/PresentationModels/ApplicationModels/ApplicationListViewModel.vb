' Carries one row of an application list as read-only properties, each getter returning a private
' backing field. The row holds applicant identity, contact data, review state, final
' recommendation and qualifications. It derives from CustomFieldListItemModel, and its
' parameterless constructor only calls the base constructor. All backing fields but one are
' ReadOnly, which Visual Basic lets be assigned only in a constructor or in their own initializer.
' Adding data to a row therefore means extending a constructor rather than setting properties.
Imports MinuteTraqMisc
Imports ElteVia.Models.PresentationModels.GeneralModels
Imports System.Text.RegularExpressions

Namespace Models.PresentationModels.ApplicationModels
    Public Class ApplicationListViewModel
        Inherits CustomFieldListItemModel
        ''' <summary>
        ''' The getter returns the stored dictionary reference itself, not a copy; keys are Integers
        ''' and values are Strings.
        ''' </summary>
        Public ReadOnly Property Qualifications As IDictionary(Of Integer, String)
            Get
                Return mQualifications
            End Get
        End Property
        Public ReadOnly Property CreatedBy As String
            Get
                Return mCreatedBy
            End Get
        End Property

        Public ReadOnly Property ApplicationID As Integer
            Get
                Return mApplicationID
            End Get
        End Property
        Public ReadOnly Property ApplicationName As String
            Get
                Return mApplicationName
            End Get
        End Property
        Public ReadOnly Property Applicant As String
            Get
                Return mApplicant
            End Get
        End Property
        ''' <summary>
        ''' This and the other nullable dates (LastUpdated, CreatedOn) hold Nothing when no date is
        ''' set.
        ''' </summary>
        Public ReadOnly Property BirthDate As Nullable(Of Date)
            Get
                Return mBirthDate
            End Get
        End Property
        Public ReadOnly Property Gender As String
            Get
                Return mGender
            End Get
        End Property
        Public ReadOnly Property Ethnicity As String
            Get
                Return mEthnicity
            End Get
        End Property
        Public ReadOnly Property InterestedIn As String
            Get
                Return mInterestedIn
            End Get
        End Property
        Public ReadOnly Property Status As String
            Get
                Return mStatus
            End Get
        End Property
        Public ReadOnly Property LastUpdated As Nullable(Of Date)
            Get
                Return mLastUpdated
            End Get
        End Property
        ''' <summary>
        ''' PrimaryPhone is a separate string from PhoneCell, PhoneHome and PhoneBusiness; nothing
        ''' in this class derives it from them.
        ''' </summary>
        Public ReadOnly Property PrimaryPhone As String
            Get
                Return mPrimaryPhone
            End Get
        End Property
        Public ReadOnly Property InReviewBy As String
            Get
                Return mInReviewBy
            End Get
        End Property
        ''' <summary>
        ''' This and HasFinalRecommendation have three states (True, False or Nothing), so test
        ''' HasValue rather than treating a missing value as False.
        ''' </summary>
        Public ReadOnly Property CurrentUserInReview As Nullable(Of Boolean)
            Get
                Return mCurrentUserInReview
            End Get
        End Property
        Public ReadOnly Property HasFinalRecommendation As Nullable(Of Boolean)
            Get
                Return mHasFinalRecommendation
            End Get
        End Property
        Public ReadOnly Property Prefix As String
            Get
                Return mPrefix
            End Get
        End Property
        Public ReadOnly Property PhoneCell As String
            Get
                Return mPhoneCell
            End Get
        End Property
        Public ReadOnly Property PhoneHome As String
            Get
                Return mPhoneHome
            End Get
        End Property
        Public ReadOnly Property PhoneBusiness As String
            Get
                Return mPhoneBusiness
            End Get
        End Property
        Public ReadOnly Property Email As String
            Get
                Return mEmail
            End Get
        End Property
        Public ReadOnly Property Address As String
            Get
                Return mAddress
            End Get
        End Property
        Public ReadOnly Property Availability As String
            Get
                Return mAvailability
            End Get
        End Property
        Public ReadOnly Property Occupation As String
            Get
                Return mOccupation
            End Get
        End Property
        Public ReadOnly Property CompanyName As String
            Get
                Return mCompanyName
            End Get
        End Property
        Public ReadOnly Property Position As String
            Get
                Return mPosition
            End Get
        End Property
        Public ReadOnly Property EducationAndExperience As String
            Get
                Return mEducationAndExperience
            End Get
        End Property
        Public ReadOnly Property ReviewFinalRecommendation As String
            Get
                Return mReviewFinalRecommendation
            End Get
        End Property
        Public ReadOnly Property CreatedOn As Nullable(Of Date)
            Get
                Return mCreatedOn
            End Get
        End Property
        Public ReadOnly Property CreatedByID As Nullable(Of Integer)
            Get
                Return mCreatedByID
            End Get
        End Property
        Public ReadOnly Property ApplicantID As Nullable(Of Integer)
            Get
                Return mApplicantID
            End Get
        End Property
        ''' <summary>
        ''' A collection of InReviewBy items, unlike the InReviewBy property, which is a single
        ''' string.
        ''' </summary>
        Public ReadOnly Property StructuredInReviewBy As ICollection(Of InReviewBy)
            Get
                Return mStructuredInReviewBy
            End Get
        End Property

        Public ReadOnly Property AgendaItemID As String
            Get
                Return mAgendaItemID
            End Get
        End Property
        ''' <summary>
        ''' Takes no arguments and assigns none of this class's fields; any setup beyond that
        ''' happens in CustomFieldListItemModel.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub
        Private ReadOnly mApplicationID As Integer
        Private ReadOnly mCreatedByID As Nullable(Of Integer)
        Private ReadOnly mApplicantID As Nullable(Of Integer)
        Private ReadOnly mLastUpdated As Nullable(Of Date)
        Private ReadOnly mCreatedOn As Nullable(Of Date)
        Private ReadOnly mBirthDate As Nullable(Of Date)
        ''' <summary>
        ''' The only backing field not declared ReadOnly, so code inside this class may replace the
        ''' collection after construction.
        ''' </summary>
        Private mStructuredInReviewBy As ICollection(Of InReviewBy)
        Private ReadOnly mHasFinalRecommendation As Nullable(Of Boolean)
        Private ReadOnly mCurrentUserInReview As Nullable(Of Boolean)
        Private ReadOnly mInReviewBy As String
        Private ReadOnly mCreatedBy As String
        Private ReadOnly mPrimaryPhone As String
        Private ReadOnly mStatus As String
        Private ReadOnly mInterestedIn As String
        Private ReadOnly mApplicant As String
        Private ReadOnly mApplicationName As String
        Private ReadOnly mPrefix As String
        Private ReadOnly mPhoneCell As String
        Private ReadOnly mPhoneHome As String
        Private ReadOnly mPhoneBusiness As String
        Private ReadOnly mEmail As String
        Private ReadOnly mAddress As String
        Private ReadOnly mAvailability As String
        Private ReadOnly mOccupation As String
        Private ReadOnly mCompanyName As String
        Private ReadOnly mPosition As String
        Private ReadOnly mEducationAndExperience As String
        Private ReadOnly mReviewFinalRecommendation As String
        Private ReadOnly mGender As String
        Private ReadOnly mEthnicity As String
        Private ReadOnly mAgendaItemID As String
        Private ReadOnly mQualifications As IDictionary(Of Integer, String)
        ''' <summary>
        ''' Shared and compiled once for all instances. The pattern puts the digits after
        ''' QualificationID=" into group QualificationID, and every character after Remark=" up to
        ''' the next double quote into group Remark; no closing quote is required. For
        ''' QualificationID="7" Remark="needs review" it yields 7 and "needs review". A remark
        ''' containing a quote is cut at that quote, an empty remark gives no match because [^"]+
        ''' needs at least one character, and IgnoreCase also accepts qualificationid=.
        ''' </summary>
        Private Shared QualificationRegex As New Regex("QualificationID=""(?<QualificationID>[0-9]+)"" Remark=""(?<Remark>[^""]+)", RegexOptions.Compiled Or RegexOptions.IgnoreCase)
        ''':import QualificationID="1" Remark="as" QualificationID="2" Remark="qw"
    End Class
End Namespace
