' Part of MinuteTraqApp that lazily builds and caches shared helpers for the rest of the
' application, alongside a few user-facing notifications. The encoder remote control is chosen by
' TallerioPlatformIntegrationEnabled: the standard helper when integration is off, the GP control
' when it is on. Each new control is registered with MainForm, and every read asks it to connect.
' The integration helper is built from the current user's department and ID plus agency settings.
' Separately, attachments in the security audit report that sit on an agenda or minutes outline
' trigger a warning, and e-signature folder changes are rebroadcast as an event.
Imports System.Text
Imports System.Runtime.InteropServices

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Shared
Imports Microsoft.Office.Interop

Imports MinuteTraqMisc
Imports M2Common

Imports GP = MinuteTraqGPTransferUtility.MinuteTraqGPTransferUtility
Imports Access = ElteVia.Models.PresentationModels.AccessModels
Imports TallerioClient = TallerioPlatformClient.TallerioPlatformClientConfiguration
Imports TallerioPublicSettings = DigitalBoardroomProtocol.TallerioPublicSettings
Imports TallerioPlatformClient


Partial Public Class MinuteTraqApp
	Implements IDisposable

	' These closes are so that when you attempt to close from the 
	' log in screen we close just that and not everything.
	Private Delegate Sub CloseDelegate()

	''' <summary>
	''' Flags lets these members be combined with Or into a single value.
	''' </summary>
	<Flags()> _
	Private Enum EXECUTION_STATE As UInteger
		ES_AWAYMODE_REQUIRED = &H40UI
		ES_CONTINUOUS = &H80000000UI
		ES_DISPLAY_REQUIRED = &H2UI
		ES_SYSTEM_REQUIRED = &H1UI
	End Enum

	'the forms that are open.
	Private mEncoderControl As IEncoderRemoteControl

	''' <summary>
	''' The cached control is replaced only when its type no longer matches the integration setting,
	''' so repeated reads return the same instance. Toggling integration on switches it to the GP
	''' control on the next read.
	''' </summary>
	Public ReadOnly Property EncoderRemoteControl As IEncoderRemoteControl
		Get
			' When integration is off, anything that is not the standard helper, including
			' Nothing, is replaced.
			If Not Me.TallerioPlatformIntegrationEnabled AndAlso (mEncoderControl Is Nothing OrElse Not TypeOf mEncoderControl Is EncoderRemoteControlHelper) Then	' Initialize to traditional adobe encoder if nothing is set.
				mEncoderControl = New EncoderRemoteControlHelper
				If MainForm Is Nothing Then
				Else
					MainForm.SetupRemoteControlHelper(mEncoderControl)
				End If
			ElseIf TallerioPlatformIntegrationEnabled Then	' If GP Integration is enabled
				If mEncoderControl Is Nothing OrElse Not TypeOf mEncoderControl Is GPEncoderRemoteControl Then
					' If construction throws, the exception is swallowed and mEncoderControl keeps
					' its earlier value.
					Try
						mEncoderControl = New GPEncoderRemoteControl
						If MainForm IsNot Nothing Then
							MainForm.SetupRemoteControlHelper(mEncoderControl)
						End If
					Catch ex As Exception
					End Try
				End If
			End If
			' Runs on every read, not only when a new control was created.
			mEncoderControl.ConnectIfNeeded()
			Return mEncoderControl
		End Get
	End Property

	''' <summary>
	''' MainForm is told to release the control before the cache is cleared, so the next
	''' EncoderRemoteControl read builds a fresh one.
	''' </summary>
	Private Sub DisposeEncoderControl()
		If Not MainForm Is Nothing Then
			MainForm.DisposeRemoteControlHelper(mEncoderControl)
		End If
		mEncoderControl = Nothing
	End Sub

	Private mIntegrationHelper As ConstructSDKIntegration.IntegrationHelper
	Public ReadOnly Property IntegrationHelper As ConstructSDKIntegration.IntegrationHelper
		Get
			If mIntegrationHelper Is Nothing Then
				ResetIntegrationHelper()
			End If
			Return mIntegrationHelper
		End Get
	End Property

	''' <summary>
	''' Rebuilds from the current user on each call, so calling it after the user changes replaces
	''' the cached helper.
	''' </summary>
	Public Sub ResetIntegrationHelper()
		Dim oConfig As New ConstructSDKIntegration.IntegrationConfig( _
		 Main.AgencySettings, _
		 New MinuteTraqMisc.LookupModels.Lookup(Main.CurrentUser.PrimeDepartmentID), _
		 New MinuteTraqMisc.LookupModels.Lookup(Main.CurrentUser.UserID) _
		)
		mIntegrationHelper = ConstructSDKIntegration.ClientIntegrationHelper.CreateIntegrationHelper( _
		 Main.ConnectionInfo, _
		 oConfig, _
		 New ConstructSDKIntegration.TokenManager(oConfig) _
		)
	End Sub

	''' <summary>
	''' Lists audit-report attachments that are actually on this agenda or minutes outline; no
	''' message appears unless at least one matches.
	''' </summary>
	Public Sub WarnUserAboutDeniedAttachments(ds As M2Common.DB, agendaID As Integer, minutesId As Integer)
		Dim entries = MinuteTraqMisc.SecurityAuditReport.Load(ds)
		If Not entries Is Nothing Then
			Dim denied = From x In entries.Entries _
			 Where x.TableType = MinuteTraqMisc.Enums.M2Table.Attachment
			If Not M2Common.Util.IsEmpty(denied) Then
				Dim sb = New StringBuilder
				Dim isBlocking = False
				sb.Append("One or more attachments is on the outline, but is not configured to be visible.").AppendLine() _
				 .AppendLine() _
				 .Append("You may experience issues saving or generating your ").Append(M2Common.Util.IifT(Of String)(agendaID > 0, "Agenda", "Minutes")).Append(" unless you remove the following attachments:")
				sb.AppendLine.AppendLine()
				For Each item In denied
					' The agenda check takes precedence. With agendaID 5 and minutesId 0, only
					' AgendaItem rows are searched and the text says "Agenda". If agendaID > 0 but
					' no row matches, MinutesItem is still tried when minutesId > 0.
					If agendaID > 0 AndAlso ds.AgendaItem.Select("AgendaID=" & agendaID & " AND AttachmentID=" & item.ID).Length > 0 Then
						sb.AppendLine(item.Description)
						isBlocking = True
					ElseIf minutesId > 0 AndAlso ds.MinutesItem.Select("MinutesID=" & minutesId & " AND AttachmentID=" & item.ID).Length > 0 Then
						sb.AppendLine(item.Description)
						isBlocking = True
					End If
				Next

				' The header text is built before filtering, so it is only shown when a listed
				' attachment was found.
				If isBlocking = True Then
					MsgBox(sb.ToString(), MsgBoxStyle.Critical)
				End If
			End If
		End If
	End Sub

	Public Delegate Sub RefreshESignatureEventHandler(folder As ElteVia.Models.PresentationModels.AttachmentModels.ESignatureFolderModel, workItem As ElteVia.Models.PresentationModels.WorkflowModels.ESignatureWorkItemUpdateModel)
	Public Event RefreshESignature As RefreshESignatureEventHandler
	''' <summary>
	''' Passes the folder and updated work item unchanged to every RefreshESignature subscriber.
	''' </summary>
	Public Sub OnESignatureFolderChanged(folder As ElteVia.Models.PresentationModels.AttachmentModels.ESignatureFolderModel, updatedWorkItem As ElteVia.Models.PresentationModels.WorkflowModels.ESignatureWorkItemUpdateModel)
		RaiseEvent RefreshESignature(folder, updatedWorkItem)
	End Sub

End Class

Friend Class CancelledException
	Inherits Exception

End Class
