' Name-and-contact models used for printing users. PrintableUser exposes its name parts through
' IUserName and implements IFormattable: Format picks a pattern and hands it to FormatString, and
' GetKeywords supplies the keyword-to-value map. FillPhone routes a phone into the business, cell
' or home slot and also records it as primary when flagged; the *Primary properties then compare
' each slot against that recorded value. UserPrintModel is a bare IUserName with an ID.
' PositionRulesConfiguration turns term settings into read-only InfinitieInteger limits.
Imports ElteVia.Models.PresentationModels.ApplicationModels
Imports ElteVia.Models.Interfaces.UserAccountInterfaces
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Contracts
Imports ElteVia.Models.PresentationModels.GeneralModels

Imports MinuteTraqMisc.Enums

Public Class PrintableUser
	Implements IUserName, MinuteTraqMisc.IFormattable

	''''''''''''IUserName''''''''''''''''''''
	Public Property FirstName() As String Implements IUserName.FirstName
	Public Property MiddleName() As String Implements IUserName.MiddleName
	Public Property LastName() As String Implements IUserName.LastName
	Public Property Title() As String Implements IUserName.Title
	Public Property Salutation() As String Implements IUserName.Salutation

	'''''''''''Phones''''''''''''''''''''''''''''''''''''''''''''
	Private Sub FillPhone(phone As UserPhoneModel)
		If phone Is Nothing Then Return

		If phone.Primary Then
			PrimaryPhone = phone.Value
		End If

		Select Case phone.Name

			Case Contacts.Business
				BusinessPhone = phone.Value

			Case Contacts.Cell
				CellPhone = phone.Value

			Case Contacts.Home
				HomePhone = phone.Value
		End Select
	End Sub

	Public Property Email As String
	Public Property CellPhone As String
	Public ReadOnly Property CellPhonePrimary As Boolean
		Get
			' VB string "=" treats Nothing as equal to an empty string, so this is True when both
			' values are Nothing. Two slots holding the same number as the primary both report
			' True.
			Return CellPhone = PrimaryPhone
		End Get
	End Property
	Public Property BusinessPhone As String
	Public ReadOnly Property BusinessPhonePrimary As Boolean
		Get
			Return BusinessPhone = PrimaryPhone
		End Get
	End Property
	Public Property HomePhone As String
	Public ReadOnly Property HomePhonePrimary As Boolean
		Get
			Return HomePhone = PrimaryPhone
		End Get
	End Property
	Public Property PrimaryPhone As String

	''''''''''''Addresses''''''''''''''''''''
	Public Property PublicAddress As MinuteTraqMisc.Address
	Public Property Address As MinuteTraqMisc.Address
	''''''''''''Addresses''''''''''''''''''''

	Public Property Avatar As DataFileWithID

#Region "IFormattable"
	''' <summary>
	''' A null, empty or whitespace pattern falls back to "Full", which is also one of the keys
	''' GetKeywords returns.
	''' </summary>
	Public Function Format(pattern As String) As String Implements MinuteTraqMisc.IFormattable.Format
		If Util.IsNullOrEmptyOrWhitespace(pattern) Then
			pattern = "Full"
		End If

		Return Me.FormatString(pattern)
	End Function

	Public Function GetKeywords() As Dictionary(Of String, String) Implements MinuteTraqMisc.IFormattable.GetKeywords
		Dim d As New Dictionary(Of String, String)
		d.Add("First", Util.Ne(FirstName, ""))
		d.Add("Middle", Util.Ne(MiddleName, ""))
		d.Add("Last", Util.Ne(LastName, ""))
		d.Add("Sal", Util.Ne(Salutation, ""))
		d.Add("Title", Util.Ne(Title, ""))

		' "FullName" and "Full" map to the same GetFullName result, so either keyword gives the
		' full name. Every key is distinct, so none of the Add calls hits a duplicate.
		d.Add("FullName", Me.GetFullName)
		d.Add("Full", Me.GetFullName)
		Return d
	End Function

#End Region


End Class


''' <summary>
''' Carries only the IUserName fields plus an integer ID, without PrintableUser's phones, addresses
''' or formatting members.
''' </summary>
Public Class UserPrintModel
	Implements IUserName

	Public Property ID As Integer
	Public Property FirstName As String Implements IUserName.FirstName
	Public Property LastName As String Implements IUserName.LastName
	Public Property MiddleName As String Implements IUserName.MiddleName
	Public Property Salutation As String Implements IUserName.Salutation
	Public Property Title As String Implements IUserName.Title

End Class


Public Class PositionRulesConfiguration
	Private ReadOnly mTermsMaximumNumber As InfinitieInteger
	Private ReadOnly mTermBreakMonth As InfinitieInteger
	Private ReadOnly mTermDuration As Integer

	''' <summary>
	''' TermsNotLimited makes both limits the InfinitieInteger built from True. Lifeime alone does
	''' that only for the break. For example, (False, 3, True, 12, 4) keeps 3 as the maximum, uses
	''' the True form for the break, ignores 12 and stores duration 4. TermDuration is stored as
	''' given in every case.
	''' </summary>
	Public Sub New(TermsNotLimited As Boolean, TermsMaximumNumber As Integer, Lifeime As Boolean, TermBreakMonths As Integer, TermDuration As Integer)
		mTermsMaximumNumber = If(TermsNotLimited, New InfinitieInteger(True), New InfinitieInteger(TermsMaximumNumber))
		mTermBreakMonth = If(TermsNotLimited OrElse Lifeime, New InfinitieInteger(True), New InfinitieInteger(TermBreakMonths))
		mTermDuration = TermDuration
	End Sub

	Public ReadOnly Property TermsMaximumNumber As InfinitieInteger
		Get
			Return Me.mTermsMaximumNumber
		End Get
	End Property

	Public ReadOnly Property TermBreakMonth As InfinitieInteger
		Get
			Return Me.mTermBreakMonth
		End Get
	End Property

	Public ReadOnly Property TermDuration As Integer
		Get
			Return Me.mTermDuration
		End Get
	End Property
End Class
