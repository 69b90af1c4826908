Partial Public Class frmResolution
    Inherits GarnoDor.Controls.Form



    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        'frmResolution

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmResolution))
        Dim ResolutionStatus As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("ResolutionStatus")
        Dim Appearance171 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionStatusDraft As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusDraft", "ResolutionStatus")
        Dim ResolutionStatusSubmitted As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusSubmitted", "ResolutionStatus")
        Dim ResolutionStatusRejected As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusRejected", "ResolutionStatus")
        Dim ResolutionStatusReviewed As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusReviewed", "ResolutionStatus")
        Dim ResolutionStatusScheduled As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusScheduled", "ResolutionStatus")
        Dim ResolutionStatusTabled As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusTabled", "ResolutionStatus")
        Dim ResolutionStatusAbandoned As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusAbandoned", "ResolutionStatus")
        Dim ResolutionStatusDefeated As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusDefeated", "ResolutionStatus")
        Dim ResolutionStatusWithdrawn As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusWithdrawn", "ResolutionStatus")
        Dim ResolutionStatusAdopted As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusAdopted", "ResolutionStatus")
        Dim ResolutionStatusCompleted_OBSOLETE As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusCompleted", "")
        Dim ResolutionStatusAmended As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusAmended", "ResolutionStatus")
        Dim ResolutionStatusReplaced As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusReplaced", "ResolutionStatus")
        Dim ResolutionStatusRescinded As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusRescinded", "ResolutionStatus")
        Dim ResolutionStatusDraft_Large As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusDraft", "ResolutionStatus")
        Dim Appearance172 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionStatusSubmitted_Large As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusSubmitted", "ResolutionStatus")
        Dim Appearance173 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionStatusRejected_Large As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusRejected", "ResolutionStatus")
        Dim Appearance174 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionStatusReviewed_Large As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusReviewed", "ResolutionStatus")
        Dim Appearance175 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionStatusScheduled_Large As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusScheduled", "ResolutionStatus")
        Dim Appearance176 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionStatusTabled_Large As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusTabled", "ResolutionStatus")
        Dim Appearance177 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionStatusAbandoned_Large As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusAbandoned", "ResolutionStatus")
        Dim Appearance178 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionStatusAdopted_Large As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusAdopted", "ResolutionStatus")
        Dim Appearance181 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionStatusDefeated_Large As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusDefeated", "ResolutionStatus")
        Dim Appearance179 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionStatusWithdrawn_Large As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusWithdrawn", "ResolutionStatus")
        Dim Appearance180 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionStatusRescinded_Large As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusRescinded", "ResolutionStatus")
        Dim Appearance184 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim File17 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim ResolutionSaveMain As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim FilePrintPreview As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrintPreview")
        Dim FilePrint As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrint")
        Dim ResolutionSave18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim Appearance168 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionSaveClose As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionSaveClose")
        Dim Appearance160 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionHistory1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionHistory")
        Dim Appearance162 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionTrackChanges As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionTrackChanges", "")
        Dim Appearance167 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionAddComment As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionAddComment")
        Dim Appearance164 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionApproveItem As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionApprove")
        Dim Appearance185 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionRejectItem As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionReject")
        Dim Appearance186 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionReviewItem As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionApproval")
        Dim Appearance187 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionPrintPreview As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrintPreview")
        Dim Appearance170 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionPrint2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrint")
        Dim Appearance169 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionDeleteItem As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionAbandon")
        Dim Appearance188 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionSubmitToCityClerk As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionSubmit")
        Dim Appearance189 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionFinancialImpact As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionFinancialImpact", "")
        Dim Appearance190 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionStatusAmended_Large As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusAmended", "ResolutionStatus")
        Dim Appearance182 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionStatusReplaced_Large As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusReplaced", "ResolutionStatus")
        Dim Appearance183 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionLinks As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResLink", "")
        Dim Appearance191 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionCommandPermanentlyDelete As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionDelete")
        Dim Appearance192 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionSubmitToResolutionClerk As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("ResolutionAction")
        Dim Appearance161 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionSubmit As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionSubmit")
        Dim ResolutionReset As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionReset")
        Dim ResolutionChangePreparer As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionChangePreparer")
        Dim ResolutionChangeFileType As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionChangeFileType")
        Dim ResolutionDuplicate As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditDuplicate")
        Dim ResolutionSaveAsRevision As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionSaveAsRevision")
        Dim ResolutionDelete As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionDelete")
        Dim ResolutionAbandon As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionAbandon")
        Dim ResolutionComplete As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionComplete")
        Dim ResolutionApproval As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionApproval")
        Dim ResolutionApprove As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionApprove")
        Dim ResolutionReject As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionReject")
        Dim ResolutionAddComment1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionAddComment")
        Dim ResolutionSendEmail As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionSendEmail")
        Dim ResolutionRecipientTracking As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionRecipientTracking", "")
        Dim Appearance196 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim View15 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("View")
        Dim ResolutionApprovals As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionApprovals", "")
        Dim ResolutionAttachments As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionAttachments", "")
        Dim ResolutionDiscussion As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionDiscussion", "")
        Dim ResolutionComments As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionComments", "")
        Dim ResolutionFinancialImpact1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionFinancialImpact", "")
        Dim ResolutionProjects As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionProjectsFunctions", "")
        Dim ResolutionLinks1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResLink", "")
        Dim ResolutionRecipientTracking1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionRecipientTracking", "")
        Dim ResolutionHistory As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionHistory")
        Dim ResolutionRecordRefresh As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionRefresh")
        Dim ResolutionAttachments1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionAttachments", "")
        Dim Appearance198 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionAttachmentLock As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionLock")
        Dim Appearance166 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionSendEmail1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionSendEmail")
        Dim Appearance163 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionApprovals1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionApprovals", "")
        Dim Appearance197 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionReset1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionReset")
        Dim Appearance193 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Attach1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Attach")
        Dim Appearance165 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim AttachNote As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachNote")
        Dim AttachPDFInbox As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("AttachPDFInbox")
        Dim AttachFile As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachFile")
        Dim AttachFileLink As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachFileLink")
        Dim AttachWebLink As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachWebLink")
        Dim AttachEDMSLink As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachEDMSLink")
        Dim AttachmentSyncAccela As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachmentSyncAccela")
        Dim Att_eSignature As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("eSignature")
        Dim AttachMoveUp As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachMoveUp")
        Dim AttachMoveDown As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachMoveDown")
        Dim AttachmentUpdate1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachmentUpdate")
        Dim AttachmentLockAndEdit As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachLockAndEdit")
        Dim AttachDelete1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachDelete")
        Dim AttachFile1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachFile")
        Dim Appearance203 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim AttachFileLink1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachFileLink")
        Dim Appearance204 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim AttachNote1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachNote")
        Dim Appearance201 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim AttachWebLink1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachWebLink")
        Dim Appearance205 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim AttachDelete As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachDelete")
        Dim Appearance208 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim AttachPDFInbox1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("AttachPDFInbox")
        Dim Appearance202 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim AttachFromInbox As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("AttachPDFInboxItem")
        Dim AttachFromPDFInboxItem As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("AttachPDFInboxItem")
        Dim WorkItem15 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("WorkItem")
        Dim WorkItemOpen As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemOpen")
        Dim WorkItemNew As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemNew")
        Dim WorkItemDelete As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemDelete")
        Dim WorkItemMoveUp As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemMoveUp")
        Dim WorkItemMoveDown As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemMoveDown")
        Dim WorkItemComplete As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemComplete")
        Dim WorkItemReject As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemReject")
        Dim WorkItemSkip As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemSkip")
        Dim WorkItemReset As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemReset")
        Dim WorkItemNew1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemNew")
        Dim Appearance210 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim WorkItemDelete1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemDelete")
        Dim Appearance211 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim WorkItemSkip1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemSkip")
        Dim Appearance216 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim WorkItemReject1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemReject")
        Dim Appearance215 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim WorkItemComplete1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemComplete")
        Dim Appearance214 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim WorkItemOpen1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemOpen")
        Dim Appearance209 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim WorkItemReset1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemReset")
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim WorkItemMoveUp1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemMoveUp")
        Dim Appearance212 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim WorkItemMoveDown1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemMoveDown")
        Dim Appearance213 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionDiscussion1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionDiscussion", "")
        Dim Appearance199 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim AttachEDMSLink1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachEDMSLink")
        Dim Appearance206 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionComments1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionComments", "")
        Dim Appearance200 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Edit As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Edit")
        Dim EditSaveAsTemplate3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditSaveAsTemplate")
        Dim EditDuplicate As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditDuplicate")
        Dim EditSaveAsTemplate As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditSaveAsTemplate")
        Dim Appearance217 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim AttachmentLockAndEdit1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachLockAndEdit")
        Dim Appearance207 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionChangeFileType1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionChangeFileType")
        Dim EditDuplicate2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditDuplicate")
        Dim Appearance195 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionConfidentialTool As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionConfidential", "")
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim AttachMoveUp2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachMoveUp")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim AttachMoveDown2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachMoveDown")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionRefresh As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionRefresh")
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim FilePrintPreview1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("FilePrintPreviewResolution")
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionProjectsFunctions As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionProjectsFunctions", "")
        Dim ResolutionStatusComplete As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusCompleted", "")
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionSaveAsRevision1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionSaveAsRevision")
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim AttachmentUpdate As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachmentUpdate")
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionChangePreparer2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionChangePreparer")
        Dim Appearance194 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionClerkLock As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionClerkLock")
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim AttachmentSyncAccela2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachmentSyncAccela")
        Dim ResolutionSubmiteSignature As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("eSignatureSubmit")
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResRibeSig As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("eSignature")
        Dim ResolutionSubmiteSignature2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("eSignatureSubmit")
        Dim AttachVoidAttachment As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("eSignatureVoid")
        Dim AttachVoidAttachment1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("eSignatureVoid")
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionComplete2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionComplete")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ResolutionStatusUserCompleted As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionStatusUserCompleted", "")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()

        'ResolutionStatus
        '
        Appearance171.Image = CType(resources.GetObject("Appearance171.Image"), Object)
        ResolutionStatus.SharedPropsInternal.AppearancesSmall.Appearance = Appearance171
        ResolutionStatus.SharedPropsInternal.Caption = "Draft"
        ResolutionStatus.SharedPropsInternal.Category = "Resolution Status"
        ResolutionStatus.SharedPropsInternal.CustomizerCaption = "Resolution Status"
        ResolutionStatus.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyInMenus
        ResolutionStatus.SharedPropsInternal.ToolTipText = "Change Resolution Status"
        ResolutionStatusAbandoned.InstanceProps.IsFirstInGroup = True
        ResolutionStatusAmended.InstanceProps.IsFirstInGroup = True
        ResolutionStatus.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ResolutionStatusDraft, ResolutionStatusSubmitted, ResolutionStatusRejected, ResolutionStatusReviewed, ResolutionStatusScheduled, ResolutionStatusTabled, ResolutionStatusAbandoned, ResolutionStatusDefeated, ResolutionStatusWithdrawn, ResolutionStatusAdopted, ResolutionStatusCompleted_OBSOLETE, ResolutionStatusAmended, ResolutionStatusReplaced, ResolutionStatusRescinded})
        '
        'ResolutionStatusDraft_Large
        '
        ResolutionStatusDraft_Large.OptionSetKey = "ResolutionStatus"
        Appearance172.Image = CType(resources.GetObject("Appearance172.Image"), Object)
        ResolutionStatusDraft_Large.SharedPropsInternal.AppearancesSmall.Appearance = Appearance172
        ResolutionStatusDraft_Large.SharedPropsInternal.Caption = "Draft"
        ResolutionStatusDraft_Large.SharedPropsInternal.Category = "Resolution Status"
        '
        'ResolutionStatusSubmitted_Large
        '
        ResolutionStatusSubmitted_Large.OptionSetKey = "ResolutionStatus"
        Appearance173.Image = CType(resources.GetObject("Appearance173.Image"), Object)
        ResolutionStatusSubmitted_Large.SharedPropsInternal.AppearancesSmall.Appearance = Appearance173
        ResolutionStatusSubmitted_Large.SharedPropsInternal.Caption = "Submitted"
        ResolutionStatusSubmitted_Large.SharedPropsInternal.Category = "Resolution Status"
        '
        'ResolutionStatusRejected_Large
        '
        ResolutionStatusRejected_Large.OptionSetKey = "ResolutionStatus"
        Appearance174.Image = CType(resources.GetObject("Appearance174.Image"), Object)
        ResolutionStatusRejected_Large.SharedPropsInternal.AppearancesSmall.Appearance = Appearance174
        ResolutionStatusRejected_Large.SharedPropsInternal.Caption = "Rejected"
        ResolutionStatusRejected_Large.SharedPropsInternal.Category = "Resolution Status"
        '
        'ResolutionStatusReviewed_Large
        '
        ResolutionStatusReviewed_Large.OptionSetKey = "ResolutionStatus"
        Appearance175.Image = CType(resources.GetObject("Appearance175.Image"), Object)
        ResolutionStatusReviewed_Large.SharedPropsInternal.AppearancesSmall.Appearance = Appearance175
        ResolutionStatusReviewed_Large.SharedPropsInternal.Caption = "Reviewed"
        ResolutionStatusReviewed_Large.SharedPropsInternal.Category = "Resolution Status"
        '
        'ResolutionStatusScheduled_Large
        '
        ResolutionStatusScheduled_Large.OptionSetKey = "ResolutionStatus"
        Appearance176.Image = CType(resources.GetObject("Appearance176.Image"), Object)
        ResolutionStatusScheduled_Large.SharedPropsInternal.AppearancesSmall.Appearance = Appearance176
        ResolutionStatusScheduled_Large.SharedPropsInternal.Caption = "Scheduled"
        ResolutionStatusScheduled_Large.SharedPropsInternal.Category = "Resolution Status"
        '
        'ResolutionStatusTabled_Large
        '
        ResolutionStatusTabled_Large.OptionSetKey = "ResolutionStatus"
        Appearance177.Image = CType(resources.GetObject("Appearance177.Image"), Object)
        ResolutionStatusTabled_Large.SharedPropsInternal.AppearancesSmall.Appearance = Appearance177
        ResolutionStatusTabled_Large.SharedPropsInternal.Caption = "Tabled"
        ResolutionStatusTabled_Large.SharedPropsInternal.Category = "Resolution Status"
        '
        'ResolutionStatusAbandoned_Large
        '
        ResolutionStatusAbandoned_Large.OptionSetKey = "ResolutionStatus"
        Appearance178.Image = CType(resources.GetObject("Appearance178.Image"), Object)
        ResolutionStatusAbandoned_Large.SharedPropsInternal.AppearancesSmall.Appearance = Appearance178
        ResolutionStatusAbandoned_Large.SharedPropsInternal.Caption = "Abandoned"
        ResolutionStatusAbandoned_Large.SharedPropsInternal.Category = "Resolution Status"
        '
        'ResolutionStatusAdopted_Large
        '
        ResolutionStatusAdopted_Large.OptionSetKey = "ResolutionStatus"
        Appearance181.Image = CType(resources.GetObject("Appearance181.Image"), Object)
        ResolutionStatusAdopted_Large.SharedPropsInternal.AppearancesSmall.Appearance = Appearance181
        ResolutionStatusAdopted_Large.SharedPropsInternal.Caption = "Adopted"
        ResolutionStatusAdopted_Large.SharedPropsInternal.Category = "Resolution Status"
        '
        'ResolutionStatusDefeated_Large
        '
        ResolutionStatusDefeated_Large.OptionSetKey = "ResolutionStatus"
        Appearance179.Image = CType(resources.GetObject("Appearance179.Image"), Object)
        ResolutionStatusDefeated_Large.SharedPropsInternal.AppearancesSmall.Appearance = Appearance179
        ResolutionStatusDefeated_Large.SharedPropsInternal.Caption = "Defeated"
        ResolutionStatusDefeated_Large.SharedPropsInternal.Category = "Resolution Status"
        '
        'ResolutionStatusWithdrawn_Large
        '
        ResolutionStatusWithdrawn_Large.OptionSetKey = "ResolutionStatus"
        Appearance180.Image = CType(resources.GetObject("Appearance180.Image"), Object)
        ResolutionStatusWithdrawn_Large.SharedPropsInternal.AppearancesSmall.Appearance = Appearance180
        ResolutionStatusWithdrawn_Large.SharedPropsInternal.Caption = "Withdrawn"
        ResolutionStatusWithdrawn_Large.SharedPropsInternal.Category = "Resolution Status"
        '
        'ResolutionStatusRescinded_Large
        '
        ResolutionStatusRescinded_Large.OptionSetKey = "ResolutionStatus"
        Appearance184.Image = CType(resources.GetObject("Appearance184.Image"), Object)
        ResolutionStatusRescinded_Large.SharedPropsInternal.AppearancesSmall.Appearance = Appearance184
        ResolutionStatusRescinded_Large.SharedPropsInternal.Caption = "Rescinded"
        ResolutionStatusRescinded_Large.SharedPropsInternal.Category = "Resolution Status"
        '
        'File17
        '
        File17.SharedPropsInternal.Caption = "File"
        File17.SharedPropsInternal.Category = "File"
        'ResolutionSaveMain
        '
        ResolutionSaveMain.InstanceProps.IsFirstInGroup = True
        'FilePrintPreview
        '
        FilePrintPreview.InstanceProps.IsFirstInGroup = True
        File17.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ResolutionSaveMain, FilePrintPreview, FilePrint})
        'ResolutionSave18
        '
        Appearance168.Image = CType(resources.GetObject("Appearance168.Image"), Object)
        ResolutionSave18.SharedPropsInternal.AppearancesSmall.Appearance = Appearance168
        ResolutionSave18.SharedPropsInternal.Caption = "Save"
        ResolutionSave18.SharedPropsInternal.Category = "File"
        ResolutionSave18.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        'ResolutionSaveClose
        '
        Appearance160.Image = CType(resources.GetObject("Appearance160.Image"), Object)
        ResolutionSaveClose.SharedPropsInternal.AppearancesSmall.Appearance = Appearance160
        ResolutionSaveClose.SharedPropsInternal.Caption = "Save && Close"
        ResolutionSaveClose.SharedPropsInternal.Category = "File"
        ResolutionSaveClose.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyInMenus
        'ResolutionHistory1
        '
        Appearance162.Image = CType(resources.GetObject("Appearance162.Image"), Object)
        ResolutionHistory1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance162
        ResolutionHistory1.SharedPropsInternal.Caption = "History"
        ResolutionHistory1.SharedPropsInternal.Category = "View"
        ResolutionHistory1.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyInMenus
        'ResolutionTrackChanges
        '
        Appearance167.Image = CType(resources.GetObject("Appearance167.Image"), Object)
        ResolutionTrackChanges.SharedPropsInternal.AppearancesSmall.Appearance = Appearance167
        ResolutionTrackChanges.SharedPropsInternal.Caption = "Track Changes"
        ResolutionTrackChanges.SharedPropsInternal.Category = "Resolution Actions"
        ResolutionTrackChanges.SharedPropsInternal.ToolTipText = "Track changes on this Resolution."
        'ResolutionAddComment
        '
        Appearance164.Image = CType(resources.GetObject("Appearance164.Image"), Object)
        ResolutionAddComment.SharedPropsInternal.AppearancesSmall.Appearance = Appearance164
        ResolutionAddComment.SharedPropsInternal.Caption = "Comment"
        ResolutionAddComment.SharedPropsInternal.Category = "Resolution Actions"
        ResolutionAddComment.SharedPropsInternal.StatusText = "Add a History Comment"
        ResolutionAddComment.SharedPropsInternal.ToolTipText = "Add a History Comment"
        'ResolutionApproveItem
        '
        Appearance185.Image = CType(resources.GetObject("Appearance185.Image"), Object)
        ResolutionApproveItem.SharedPropsInternal.AppearancesSmall.Appearance = Appearance185
        ResolutionApproveItem.SharedPropsInternal.Caption = "Approve"
        ResolutionApproveItem.SharedPropsInternal.Category = "Resolution Actions"
        ResolutionApproveItem.SharedPropsInternal.ToolTipText = "Approve the Resolution for the Agenda."
        ResolutionApproveItem.SharedPropsInternal.Visible = False
        'ResolutionRejectItem
        '
        Appearance186.Image = CType(resources.GetObject("Appearance186.Image"), Object)
        ResolutionRejectItem.SharedPropsInternal.AppearancesSmall.Appearance = Appearance186
        ResolutionRejectItem.SharedPropsInternal.Caption = "Reject"
        ResolutionRejectItem.SharedPropsInternal.Category = "Resolution Actions"
        ResolutionRejectItem.SharedPropsInternal.ToolTipText = "Reject the Resolution from being included on the Agenda."
        ResolutionRejectItem.SharedPropsInternal.Visible = False
        'ResolutionReviewItem
        '
        Appearance187.Image = CType(resources.GetObject("Appearance187.Image"), Object)
        ResolutionReviewItem.SharedPropsInternal.AppearancesSmall.Appearance = Appearance187
        ResolutionReviewItem.SharedPropsInternal.Caption = "Review"
        ResolutionReviewItem.SharedPropsInternal.Category = "Resolution Actions"
        ResolutionReviewItem.SharedPropsInternal.Enabled = False
        ResolutionReviewItem.SharedPropsInternal.ToolTipText = "Open the Workflow Form."
        ResolutionReviewItem.SharedPropsInternal.Visible = False
        'ResolutionPrintPreview
        '
        Appearance170.Image = CType(resources.GetObject("Appearance170.Image"), Object)
        ResolutionPrintPreview.SharedPropsInternal.AppearancesSmall.Appearance = Appearance170
        ResolutionPrintPreview.SharedPropsInternal.Caption = "Print Preview"
        ResolutionPrintPreview.SharedPropsInternal.Category = "File"
        ResolutionPrintPreview.SharedPropsInternal.Enabled = False
        ResolutionPrintPreview.SharedPropsInternal.Visible = False
        'ResolutionPrint2
        '
        Appearance169.Image = CType(resources.GetObject("Appearance169.Image"), Object)
        ResolutionPrint2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance169
        ResolutionPrint2.SharedPropsInternal.Caption = "Print"
        ResolutionPrint2.SharedPropsInternal.Category = "File"
        ResolutionPrint2.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        'ResolutionDeleteItem
        '
        Appearance188.Image = CType(resources.GetObject("Appearance188.Image"), Object)
        ResolutionDeleteItem.SharedPropsInternal.AppearancesSmall.Appearance = Appearance188
        ResolutionDeleteItem.SharedPropsInternal.Caption = "Abandon"
        ResolutionDeleteItem.SharedPropsInternal.Category = "Resolution Actions"
        ResolutionDeleteItem.SharedPropsInternal.ToolTipText = "Abandon Resolution to the recycle bin."
        'ResolutionSubmitToCityClerk
        '
        Appearance189.Image = CType(resources.GetObject("Appearance189.Image"), Object)
        ResolutionSubmitToCityClerk.SharedPropsInternal.AppearancesSmall.Appearance = Appearance189
        ResolutionSubmitToCityClerk.SharedPropsInternal.Caption = "Submit"
        ResolutionSubmitToCityClerk.SharedPropsInternal.Category = "Resolution Actions"
        ResolutionSubmitToCityClerk.SharedPropsInternal.ToolTipText = "Submit the Resolution for Approval and Agenda."
        'ResolutionFinancialImpact
        '
        Appearance190.Image = CType(resources.GetObject("Appearance190.Image"), Object)
        ResolutionFinancialImpact.SharedPropsInternal.AppearancesSmall.Appearance = Appearance190
        ResolutionFinancialImpact.SharedPropsInternal.Caption = "Financial Impact Statement"
        ResolutionFinancialImpact.SharedPropsInternal.Category = "View"
        ResolutionFinancialImpact.SharedPropsInternal.ToolTipText = "Financial Impact Statement"
        'ResolutionStatusAmended_Large
        '
        ResolutionStatusAmended_Large.OptionSetKey = "ResolutionStatus"
        Appearance182.Image = CType(resources.GetObject("Appearance182.Image"), Object)
        ResolutionStatusAmended_Large.SharedPropsInternal.AppearancesSmall.Appearance = Appearance182
        ResolutionStatusAmended_Large.SharedPropsInternal.Caption = "Amended"
        ResolutionStatusAmended_Large.SharedPropsInternal.Category = "Resolution Status"
        'ResolutionStatusReplaced_Large
        '
        ResolutionStatusReplaced_Large.OptionSetKey = "ResolutionStatus"
        Appearance183.Image = CType(resources.GetObject("Appearance183.Image"), Object)
        ResolutionStatusReplaced_Large.SharedPropsInternal.AppearancesSmall.Appearance = Appearance183
        ResolutionStatusReplaced_Large.SharedPropsInternal.Caption = "Replaced"
        ResolutionStatusReplaced_Large.SharedPropsInternal.Category = "Resolution Status"
        'ResolutionLinks
        '
        Appearance191.Image = CType(resources.GetObject("Appearance191.Image"), Object)
        ResolutionLinks.SharedPropsInternal.AppearancesSmall.Appearance = Appearance191
        ResolutionLinks.SharedPropsInternal.Caption = "Resolution Link"
        ResolutionLinks.SharedPropsInternal.Category = "View"
        ResolutionLinks.SharedPropsInternal.ToolTipText = "Resolution Link"
        'ResolutionCommandPermanentlyDelete
        '
        Appearance192.Image = CType(resources.GetObject("Appearance192.Image"), Object)
        ResolutionCommandPermanentlyDelete.SharedPropsInternal.AppearancesSmall.Appearance = Appearance192
        ResolutionCommandPermanentlyDelete.SharedPropsInternal.Caption = "Delete"
        ResolutionCommandPermanentlyDelete.SharedPropsInternal.Category = "Resolution Actions"
        ResolutionCommandPermanentlyDelete.SharedPropsInternal.ToolTipText = "Delete the Resolution Permanently."
        'ResolutionSubmitToResolutionClerk
        '
        ResolutionSubmitToResolutionClerk.DropDownArrowStyle = Infragistics.Win.UltraWinToolbars.DropDownArrowStyle.Segmented
        Appearance161.Image = CType(resources.GetObject("Appearance161.Image"), Object)
        ResolutionSubmitToResolutionClerk.SharedPropsInternal.AppearancesSmall.Appearance = Appearance161
        ResolutionSubmitToResolutionClerk.SharedPropsInternal.Caption = "Submit"
        ResolutionSubmitToResolutionClerk.SharedPropsInternal.Category = "Resolution Actions"
        ResolutionSubmitToResolutionClerk.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyInMenus
        ResolutionApproval.InstanceProps.IsFirstInGroup = True
        ResolutionApprove.InstanceProps.IsFirstInGroup = True
        ResolutionAddComment1.InstanceProps.IsFirstInGroup = True
        ResolutionSubmitToResolutionClerk.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ResolutionSubmit, ResolutionReset, ResolutionChangePreparer, ResolutionChangeFileType, ResolutionDuplicate, ResolutionSaveAsRevision, ResolutionDelete, ResolutionAbandon, ResolutionComplete, ResolutionApproval, ResolutionApprove, ResolutionReject, ResolutionAddComment1, ResolutionSendEmail})
        'ResolutionRecipientTracking
        '
        Appearance196.Image = CType(resources.GetObject("Appearance196.Image"), Object)
        ResolutionRecipientTracking.SharedPropsInternal.AppearancesSmall.Appearance = Appearance196
        ResolutionRecipientTracking.SharedPropsInternal.Caption = "Recipient Tracking"
        ResolutionRecipientTracking.SharedPropsInternal.Category = "View"
        ResolutionRecipientTracking.SharedPropsInternal.ToolTipText = "Recipient Tracking"
        'View15
        '
        View15.SharedPropsInternal.Caption = "View"
        View15.SharedPropsInternal.Category = "View"
        'ResolutionApprovals
        '
        ResolutionApprovals.InstanceProps.IsFirstInGroup = True
        'ResolutionDiscussion
        '
        ResolutionDiscussion.Checked = True
        'ResolutionHistory
        '
        ResolutionHistory.InstanceProps.IsFirstInGroup = True
        View15.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ResolutionApprovals, ResolutionAttachments, ResolutionDiscussion, ResolutionComments, ResolutionFinancialImpact1, ResolutionProjects, ResolutionLinks1, ResolutionRecipientTracking1, ResolutionHistory, ResolutionRecordRefresh})
        'ResolutionAttachments1
        '
        Appearance198.Image = CType(resources.GetObject("Appearance198.Image"), Object)
        ResolutionAttachments1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance198
        ResolutionAttachments1.SharedPropsInternal.Caption = "Attachments"
        ResolutionAttachments1.SharedPropsInternal.Category = "View"
        'ResolutionAttachmentLock
        '
        Appearance166.Image = CType(resources.GetObject("Appearance166.Image"), Object)
        ResolutionAttachmentLock.SharedPropsInternal.AppearancesSmall.Appearance = Appearance166
        ResolutionAttachmentLock.SharedPropsInternal.Caption = "Lock Document"
        ResolutionAttachmentLock.SharedPropsInternal.Category = "Resolution Actions"
        'ResolutionSendEmail1
        '
        Appearance163.Image = CType(resources.GetObject("Appearance163.Image"), Object)
        ResolutionSendEmail1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance163
        ResolutionSendEmail1.SharedPropsInternal.Caption = "Send Email"
        ResolutionSendEmail1.SharedPropsInternal.Category = "Resolution Actions"
        ResolutionSendEmail1.SharedPropsInternal.ToolTipText = "Send an Email to All Users Involved"
        'ResolutionApprovals1
        '
        Appearance197.Image = CType(resources.GetObject("Appearance197.Image"), Object)
        ResolutionApprovals1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance197
        ResolutionApprovals1.SharedPropsInternal.Caption = "Workflow"
        ResolutionApprovals1.SharedPropsInternal.Category = "View"
        ResolutionApprovals1.SharedPropsInternal.ToolTipText = "Approval List"
        'ResolutionReset1
        '
        Appearance193.Image = CType(resources.GetObject("Appearance193.Image"), Object)
        ResolutionReset1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance193
        ResolutionReset1.SharedPropsInternal.Caption = "Reset"
        ResolutionReset1.SharedPropsInternal.Category = "Resolution Actions"
        ResolutionReset1.SharedPropsInternal.Enabled = False
        ResolutionReset1.SharedPropsInternal.ToolTipText = "Reset the Resolution back to a Draft Status."
        ResolutionReset1.SharedPropsInternal.Visible = False
        'Attach1
        '
        Appearance165.Image = CType(resources.GetObject("Appearance165.Image"), Object)
        Attach1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance165
        Attach1.SharedPropsInternal.Caption = "Attach"
        Attach1.SharedPropsInternal.Category = "Attach"
        Attach1.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        'AttachFile
        '
        AttachFile.InstanceProps.IsFirstInGroup = True
        'AttachmentSyncAccela
        '
        AttachmentSyncAccela.InstanceProps.IsFirstInGroup = True
        'Att_eSignature
        '
        Att_eSignature.InstanceProps.IsFirstInGroup = True
        'AttachMoveUp
        '
        AttachMoveUp.InstanceProps.IsFirstInGroup = True
        'AttachmentUpdate1
        '
        AttachmentUpdate1.InstanceProps.IsFirstInGroup = True
        Attach1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {AttachNote, AttachPDFInbox, AttachFile, AttachFileLink, AttachWebLink, AttachEDMSLink, AttachmentSyncAccela, Att_eSignature, AttachMoveUp, AttachMoveDown, AttachmentUpdate1, AttachmentLockAndEdit, AttachDelete1})
        'AttachFile1
        '
        Appearance203.Image = CType(resources.GetObject("Appearance203.Image"), Object)
        AttachFile1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance203
        AttachFile1.SharedPropsInternal.Caption = "File"
        AttachFile1.SharedPropsInternal.Category = "Attach"
        'AttachFileLink1
        '
        Appearance204.Image = CType(resources.GetObject("Appearance204.Image"), Object)
        AttachFileLink1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance204
        AttachFileLink1.SharedPropsInternal.Caption = "File (Path Only)"
        AttachFileLink1.SharedPropsInternal.Category = "Attach"
        'AttachNote1
        '
        Appearance201.Image = CType(resources.GetObject("Appearance201.Image"), Object)
        AttachNote1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance201
        AttachNote1.SharedPropsInternal.Caption = "Note"
        AttachNote1.SharedPropsInternal.Category = "Attach"
        'AttachWebLink1
        '
        Appearance205.Image = CType(resources.GetObject("Appearance205.Image"), Object)
        AttachWebLink1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance205
        AttachWebLink1.SharedPropsInternal.Caption = "Web Link"
        AttachWebLink1.SharedPropsInternal.Category = "Attach"
        'AttachDelete
        '
        Appearance208.Image = CType(resources.GetObject("Appearance208.Image"), Object)
        AttachDelete.SharedPropsInternal.AppearancesSmall.Appearance = Appearance208
        AttachDelete.SharedPropsInternal.Caption = "Delete Attachment"
        AttachDelete.SharedPropsInternal.Category = "Attach"
        'AttachPDFInbox1
        '
        Appearance202.Image = CType(resources.GetObject("Appearance202.Image"), Object)
        AttachPDFInbox1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance202
        AttachPDFInbox1.SharedPropsInternal.Caption = "From PDF Inbox"
        AttachPDFInbox1.SharedPropsInternal.Category = "Attach"
        AttachPDFInbox1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {AttachFromInbox})
        'AttachFromPDFInboxItem
        '
        AttachFromPDFInboxItem.SharedPropsInternal.Caption = "PDF Print Job"
        AttachFromPDFInboxItem.SharedPropsInternal.Category = "Attach"
        'WorkItem15
        '
        WorkItem15.SharedPropsInternal.Caption = "Work Item"
        WorkItem15.SharedPropsInternal.Category = "Work Item"
        'WorkItemMoveUp
        '
        WorkItemMoveUp.InstanceProps.IsFirstInGroup = True
        'WorkItemComplete
        '
        WorkItemComplete.InstanceProps.IsFirstInGroup = True
        WorkItem15.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {WorkItemOpen, WorkItemNew, WorkItemDelete, WorkItemMoveUp, WorkItemMoveDown, WorkItemComplete, WorkItemReject, WorkItemSkip, WorkItemReset})
        'WorkItemNew1
        '
        Appearance210.Image = CType(resources.GetObject("Appearance210.Image"), Object)
        WorkItemNew1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance210
        WorkItemNew1.SharedPropsInternal.Caption = "Add Work Item"
        WorkItemNew1.SharedPropsInternal.Category = "Work Item"
        'WorkItemDelete1
        '
        Appearance211.Image = CType(resources.GetObject("Appearance211.Image"), Object)
        WorkItemDelete1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance211
        WorkItemDelete1.SharedPropsInternal.Caption = "Delete Work Item"
        WorkItemDelete1.SharedPropsInternal.Category = "Work Item"
        'WorkItemSkip1
        '
        Appearance216.Image = CType(resources.GetObject("Appearance216.Image"), Object)
        WorkItemSkip1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance216
        WorkItemSkip1.SharedPropsInternal.Caption = "Skip Step"
        WorkItemSkip1.SharedPropsInternal.Category = "Work Item"
        'WorkItemReject1
        '
        Appearance215.Image = CType(resources.GetObject("Appearance215.Image"), Object)
        WorkItemReject1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance215
        WorkItemReject1.SharedPropsInternal.Caption = "Reject"
        WorkItemReject1.SharedPropsInternal.Category = "Work Item"
        'WorkItemComplete1
        '
        Appearance214.Image = CType(resources.GetObject("Appearance214.Image"), Object)
        WorkItemComplete1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance214
        WorkItemComplete1.SharedPropsInternal.Caption = "Complete/Approve"
        WorkItemComplete1.SharedPropsInternal.Category = "Work Item"
        'WorkItemOpen1
        '
        Appearance209.FontData.BoldAsString = "True"
        Appearance209.Image = CType(resources.GetObject("Appearance209.Image"), Object)
        WorkItemOpen1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance209
        WorkItemOpen1.SharedPropsInternal.Caption = "Open Work Item"
        WorkItemOpen1.SharedPropsInternal.Category = "Work Item"
        'WorkItemReset1
        '
        Appearance37.Image = My.Resources.Resources.refresh
        WorkItemReset1.SharedPropsInternal.AppearancesLarge.Appearance = Appearance37
        Appearance38.Image = CType(resources.GetObject("Appearance38.Image"), Object)
        WorkItemReset1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance38
        WorkItemReset1.SharedPropsInternal.Caption = "Reset"
        WorkItemReset1.SharedPropsInternal.Category = "Work Item"
        WorkItemReset1.SharedPropsInternal.Visible = False
        'WorkItemMoveUp1
        '
        Appearance212.Image = CType(resources.GetObject("Appearance212.Image"), Object)
        WorkItemMoveUp1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance212
        WorkItemMoveUp1.SharedPropsInternal.Caption = "Move to Previous Stage"
        WorkItemMoveUp1.SharedPropsInternal.Category = "Work Item"
        'WorkItemMoveDown1
        '
        Appearance213.Image = CType(resources.GetObject("Appearance213.Image"), Object)
        WorkItemMoveDown1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance213
        WorkItemMoveDown1.SharedPropsInternal.Caption = "Move to Next Stage"
        WorkItemMoveDown1.SharedPropsInternal.Category = "Work Item"
        'ResolutionDiscussion1
        '
        ResolutionDiscussion1.Checked = True
        Appearance199.Image = CType(resources.GetObject("Appearance199.Image"), Object)
        ResolutionDiscussion1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance199
        ResolutionDiscussion1.SharedPropsInternal.Caption = "Discussion"
        ResolutionDiscussion1.SharedPropsInternal.Category = "View"
        'AttachEDMSLink1
        '
        Appearance206.Image = CType(resources.GetObject("Appearance206.Image"), Object)
        AttachEDMSLink1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance206
        AttachEDMSLink1.SharedPropsInternal.Caption = "EDMS Link"
        AttachEDMSLink1.SharedPropsInternal.Category = "Attach"
        AttachEDMSLink1.SharedPropsInternal.Visible = False
        'ResolutionComments1
        '
        Appearance200.Image = CType(resources.GetObject("Appearance200.Image"), Object)
        ResolutionComments1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance200
        ResolutionComments1.SharedPropsInternal.Caption = "Comments"
        ResolutionComments1.SharedPropsInternal.Category = "View"
        'Edit
        '
        Edit.SharedPropsInternal.Caption = "Edit"
        Edit.SharedPropsInternal.Category = "Edit"
        'EditSaveAsTemplate3
        '
        EditSaveAsTemplate3.InstanceProps.IsFirstInGroup = True
        Edit.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {EditSaveAsTemplate3, EditDuplicate})
        'EditSaveAsTemplate
        '
        Appearance217.Image = CType(resources.GetObject("Appearance217.Image"), Object)
        EditSaveAsTemplate.SharedPropsInternal.AppearancesSmall.Appearance = Appearance217
        EditSaveAsTemplate.SharedPropsInternal.Caption = "Save as Template..."
        EditSaveAsTemplate.SharedPropsInternal.Category = "Edit"
        'AttachmentLockAndEdit1
        '
        Appearance207.Image = CType(resources.GetObject("Appearance207.Image"), Object)
        AttachmentLockAndEdit1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance207
        AttachmentLockAndEdit1.SharedPropsInternal.Caption = "Lock && Edit Attachment"
        AttachmentLockAndEdit1.SharedPropsInternal.Category = "Attach"
        'ResolutionChangeFileType1
        '
        ResolutionChangeFileType1.SharedPropsInternal.Caption = "Change File Type..."
        ResolutionChangeFileType1.SharedPropsInternal.Category = "Resolution Actions"
        ResolutionChangeFileType1.SharedPropsInternal.Enabled = False
        ResolutionChangeFileType1.SharedPropsInternal.ToolTipText = "Reset the Resolution back to a Draft Status."
        ResolutionChangeFileType1.SharedPropsInternal.Visible = False
        'EditDuplicate2
        '
        Appearance195.Image = CType(resources.GetObject("Appearance195.Image"), Object)
        EditDuplicate2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance195
        EditDuplicate2.SharedPropsInternal.Caption = "Duplicate..."
        EditDuplicate2.SharedPropsInternal.Category = "Edit"
        'ResolutionConfidentialTool
        '
        Appearance30.Image = CType(resources.GetObject("Appearance30.Image"), Object)
        ResolutionConfidentialTool.SharedPropsInternal.AppearancesSmall.Appearance = Appearance30
        ResolutionConfidentialTool.SharedPropsInternal.Caption = "Confidential"
        ResolutionConfidentialTool.SharedPropsInternal.Category = "Resolution Actions"
        'AttachMoveUp2
        '
        Appearance12.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        AttachMoveUp2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance12
        AttachMoveUp2.SharedPropsInternal.Caption = "Move Up"
        AttachMoveUp2.SharedPropsInternal.Category = "Attach"
        'AttachMoveDown2
        '
        Appearance13.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        AttachMoveDown2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance13
        AttachMoveDown2.SharedPropsInternal.Caption = "Move Down"
        AttachMoveDown2.SharedPropsInternal.Category = "Attach"
        'ResolutionRefresh
        '
        Appearance39.Image = My.Resources.Resources.refresh
        ResolutionRefresh.SharedPropsInternal.AppearancesSmall.Appearance = Appearance39
        ResolutionRefresh.SharedPropsInternal.Caption = "Refresh"
        ResolutionRefresh.SharedPropsInternal.Category = "View"
        ResolutionRefresh.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F5
        'FilePrintPreview1
        '
        FilePrintPreview1.DropDownArrowStyle = Infragistics.Win.UltraWinToolbars.DropDownArrowStyle.Segmented
        FilePrintPreview1.InstanceProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        FilePrintPreview1.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance55.Image = CType(resources.GetObject("Appearance55.Image"), Object)
        FilePrintPreview1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance55
        FilePrintPreview1.SharedPropsInternal.Caption = "Print Preview"
        FilePrintPreview1.SharedPropsInternal.Category = "File"
        'ResolutionProjectsFunctions
        '
        ResolutionProjectsFunctions.SharedPropsInternal.Caption = "Projects and Functions"
        ResolutionProjectsFunctions.SharedPropsInternal.Category = "View"
        'ResolutionStatusComplete
        '
        Appearance56.Image = CType(resources.GetObject("Appearance56.Image"), Object)
        ResolutionStatusComplete.SharedPropsInternal.AppearancesLarge.Appearance = Appearance56
        Appearance57.Image = CType(resources.GetObject("Appearance57.Image"), Object)
        ResolutionStatusComplete.SharedPropsInternal.AppearancesSmall.Appearance = Appearance57
        ResolutionStatusComplete.SharedPropsInternal.Caption = "Completed"
        ResolutionStatusComplete.SharedPropsInternal.Category = "Resolution Status"
        'ResolutionSaveAsRevision1
        '
        Appearance60.Image = CType(resources.GetObject("Appearance60.Image"), Object)
        ResolutionSaveAsRevision1.SharedPropsInternal.AppearancesLarge.Appearance = Appearance60
        Appearance61.Image = CType(resources.GetObject("Appearance61.Image"), Object)
        ResolutionSaveAsRevision1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance61
        ResolutionSaveAsRevision1.SharedPropsInternal.Caption = "Save as Revision"
        ResolutionSaveAsRevision1.SharedPropsInternal.Category = "Resolution Actions"
        'AttachmentUpdate
        '
        Appearance41.Image = My.Resources.Resources.document_edit
        AttachmentUpdate.SharedPropsInternal.AppearancesSmall.Appearance = Appearance41
        AttachmentUpdate.SharedPropsInternal.Caption = "Update Attachment"
        AttachmentUpdate.SharedPropsInternal.Category = "Attach"
        'ResolutionChangePreparer2
        '
        Appearance194.Image = My.Resources.Resources.user3
        ResolutionChangePreparer2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance194
        ResolutionChangePreparer2.SharedPropsInternal.Caption = "Change Preparer..."
        ResolutionChangePreparer2.SharedPropsInternal.Category = "Resolution Actions"
        'ResolutionClerkLock
        '
        Appearance42.Image = My.Resources.Resources.clerk_lock
        ResolutionClerkLock.SharedPropsInternal.AppearancesSmall.Appearance = Appearance42
        ResolutionClerkLock.SharedPropsInternal.Caption = "ResolutionClerkLock"
        ResolutionClerkLock.SharedPropsInternal.Category = "Resolution Actions"
        'AttachmentSyncAccela2
        '
        AttachmentSyncAccela2.SharedPropsInternal.Caption = "Accela Attachment Sync"
        'ResolutionSubmiteSignature
        '
        Appearance40.Image = CType(resources.GetObject("Appearance40.Image"), Object)
        ResolutionSubmiteSignature.SharedPropsInternal.AppearancesSmall.Appearance = Appearance40
        ResolutionSubmiteSignature.SharedPropsInternal.Caption = "Submit to eSignature"
        ResolutionSubmiteSignature.SharedPropsInternal.Category = "Attach"
        'ResRibeSig
        '
        ResRibeSig.SharedPropsInternal.Caption = "eSignature"
        ResRibeSig.SharedPropsInternal.Category = "Attach"
        ResRibeSig.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ResolutionSubmiteSignature2, AttachVoidAttachment})
        'AttachVoidAttachment1
        '
        Appearance79.Image = My.Resources.Resources.void_stamp
        AttachVoidAttachment1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance79
        AttachVoidAttachment1.SharedPropsInternal.Caption = "Void"
        AttachVoidAttachment1.SharedPropsInternal.Category = "Attach"
        'ResolutionComplete2
        '
        Appearance17.Image = My.Resources.Resources.checkbox_16
        ResolutionComplete2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance17
        ResolutionComplete2.SharedPropsInternal.Caption = "Complete"
        ResolutionComplete2.SharedPropsInternal.Category = "Resolution Actions"
        'ResolutionStatusUserCompleted
        '
        Appearance18.Image = My.Resources.Resources.checkbox_16
        ResolutionStatusUserCompleted.SharedPropsInternal.AppearancesLarge.Appearance = Appearance18
        Appearance19.Image = My.Resources.Resources.checkbox_16
        ResolutionStatusUserCompleted.SharedPropsInternal.AppearancesSmall.Appearance = Appearance19
        ResolutionStatusUserCompleted.SharedPropsInternal.Caption = "Completed"
        ResolutionStatusUserCompleted.SharedPropsInternal.Category = "Resolution Status"
        '
        'tbForm
        '
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ResolutionStatus, ResolutionStatusDraft_Large, ResolutionStatusSubmitted_Large, ResolutionStatusRejected_Large, ResolutionStatusReviewed_Large, ResolutionStatusScheduled_Large, ResolutionStatusTabled_Large, ResolutionStatusAbandoned_Large, ResolutionStatusAdopted_Large, ResolutionStatusDefeated_Large, ResolutionStatusWithdrawn_Large, ResolutionStatusRescinded_Large, File17, ResolutionSave18, ResolutionSaveClose, ResolutionHistory1, ResolutionTrackChanges, ResolutionAddComment, ResolutionApproveItem, ResolutionRejectItem, ResolutionReviewItem, ResolutionPrintPreview, ResolutionPrint2, ResolutionDeleteItem, ResolutionSubmitToCityClerk, ResolutionFinancialImpact, ResolutionStatusAmended_Large, ResolutionStatusReplaced_Large, ResolutionLinks, ResolutionCommandPermanentlyDelete, ResolutionSubmitToResolutionClerk, ResolutionRecipientTracking, View15, ResolutionAttachments1, ResolutionAttachmentLock, ResolutionSendEmail1, ResolutionApprovals1, ResolutionReset1, Attach1, AttachFile1, AttachFileLink1, AttachNote1, AttachWebLink1, AttachDelete, AttachPDFInbox1, AttachFromPDFInboxItem, WorkItem15, WorkItemNew1, WorkItemDelete1, WorkItemSkip1, WorkItemReject1, WorkItemComplete1, WorkItemOpen1, WorkItemReset1, WorkItemMoveUp1, WorkItemMoveDown1, ResolutionDiscussion1, AttachEDMSLink1, ResolutionComments1, Edit, EditSaveAsTemplate, AttachmentLockAndEdit1, ResolutionChangeFileType1, EditDuplicate2, ResolutionConfidentialTool, AttachMoveUp2, AttachMoveDown2, ResolutionRefresh, FilePrintPreview1, ResolutionProjectsFunctions, ResolutionStatusComplete, ResolutionSaveAsRevision1, AttachmentUpdate, ResolutionChangePreparer2, ResolutionClerkLock, AttachmentSyncAccela2, ResolutionSubmiteSignature, ResRibeSig, AttachVoidAttachment1, ResolutionComplete2, ResolutionStatusUserCompleted})

    End Sub

End Class
