' Describes one agenda: its files, nullable milestone timestamps and meeting date. Revised is not
' stored but computed on each read by AgendaUpdatedSincePublished. The private members at the end
' expose Generated, Published and MeetingDate through IAgendaReviseHelper.
Imports M2Common

Namespace PresentationModels.DocumentModels
Public Class AgendaListItemModel
	Implements M2Common.IAgendaReviseHelper

	Public Property ID As Long

	Public Property Documents As DataFileModel()

	Public Property Finalized() As Date?

	Public Property Generated() As Date?

	Public Property Published() As Date?

	Public Property MeetingDate As Date

	Public ReadOnly Property Revised As Boolean
		Get
			Return Me.AgendaUpdatedSincePublished()
		End Get
	End Property

	Public Sub New()

	End Sub

	''' <summary>
	''' Private with Implements, so these members are reachable only through an IAgendaReviseHelper
	''' reference and stay off the class's public surface.
	''' </summary>
	Private ReadOnly Property AgendaGenerated As DateTime? Implements IAgendaReviseHelper.AgendaGenerated
		Get
			Return Me.Generated
		End Get
	End Property

	Private ReadOnly Property AgendaPublished As DateTime? Implements IAgendaReviseHelper.AgendaPublished
		Get
			Return Me.Published
		End Get
	End Property

	''' <summary>
	''' Named MeetingDateHelper so it does not clash with the public MeetingDate property it
	''' returns.
	''' </summary>
	Private ReadOnly Property MeetingDateHelper As Date Implements IAgendaReviseHelper.MeetingDate
		Get
			Return Me.MeetingDate
		End Get
	End Property
End Class
End Namespace
