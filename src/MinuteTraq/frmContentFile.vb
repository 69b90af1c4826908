' A form for editing one content-file record. OpenRecord fills the type list and either loads the
' row into dsMain or adds a new one, then LoadFields copies it into the controls and sets the
' read-only state from the current user's role. Browsing to an image previews it and remembers its
' path and extension. SaveRecord writes the controls, file bytes and format back to the row,
' prompts, validates, sends the changes to the data layer and reloads the returned row. Closing
' without the quiet flag runs SaveRecord with a prompt first.
Option Compare Text

Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil
Imports MinuteTraq.Main
Imports M2Common
Imports M2Common.Main
Imports System.IO
Imports System.ComponentModel

Public Class frmContentFile

    ''' <summary>
    ''' The row being edited. It is Nothing until OpenRecord runs, and after each successful save it
    ''' is replaced by the row the data layer returns.
    ''' </summary>
    Private moRecord As ContentFileRow
    ''' <summary>
    ''' When True, OnClosing skips the save prompt. OK and Cancel both close through Close(True).
    ''' </summary>
    Private mfQuietClose As Boolean
    Private mfOnTheFly As Boolean
    ''' <summary>
    ''' Extension, without the dot, of the last file loaded. When it is empty, the format already
    ''' stored on the row is kept.
    ''' </summary>
    Private FileFormat As String
    ''' <summary>
    ''' Path whose bytes are read into FileData at save. It is set by every successful
    ''' LoadBoardLogo, including the cached copy of an existing record.
    ''' </summary>
    Private sFilePath As String
    Private oImage As Image
    Private msBoardLogoNewPath As String

#Region "Form Level"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        If Not mfQuietClose Then
            ' Cancel from the prompt, validation or a failed save keeps the form open. Yes or No
            ' lets it close.
            e.Cancel = (SaveRecord(True) = MsgBoxResult.Cancel)
        End If

        MyBase.OnClosing(e)

    End Sub

    Protected Overrides Sub OnClosed(ByVal e As System.EventArgs)
        DisposeFile()
        MyBase.OnClosed(e)
    End Sub

    Public Overloads Sub Close(ByVal QuietClose As Boolean)
        mfQuietClose = QuietClose
        MyBase.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Closing quietly here avoids asking the user a second time.
        If SaveRecord(False) <> MsgBoxResult.Cancel Then
            Close(True)
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Close(True)
    End Sub

    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Select Case e.Tool.Key
            Case "FileSave"
                SaveRecord(False)
        End Select
    End Sub

#End Region

#Region "Fetch"

    Private Sub LoadFields()
        ' A new (Added) row shows a blank title and unchecked Inactive, and no preview is loaded.
        If moRecord Is Nothing OrElse moRecord.RowState = DataRowState.Added Then
            txtContentFileTitle.Value = String.Empty
            chkInactive.CheckedValue = False
        Else
            txtContentFileTitle.Value = moRecord.ContentFileTitle
            cboContentFileType.SelectedValue = moRecord.ContentFileTypeID
            chkInactive.CheckedValue = moRecord.Inactive

            ' Loading the cached copy also sets sFilePath, so a later save reads those bytes back
            ' into FileData.
            LoadBoardLogo(Main.Data.GetCachedContentFilePath(moRecord.ContentFileID))

        End If

        ' Only clerks or managers may edit. Everyone else sees the form read-only, with saving
        ' disabled.
        Me.ReadOnly = Not M2Common.Main.Master.CurrentUser.Clerk AndAlso Not M2Common.Main.Master.CurrentUser.Manager

        cmdOK.Enabled = CanSave
        tbForm.Tools("FileSave").SharedProps.Enabled = CanSave

        If Me.ReadOnly Then Me.AcceptButton = Nothing
        lblReadOnly.Visible = Me.ReadOnly
    End Sub

    Public Sub OpenRecord(ByVal ContentFileID As Integer)

        'Load Comobo Box
        InfragisticsUtil.TableToValueList(cboContentFileType, Main.Data.Cache.ContentFileType, "ContentFileTypeName", Nothing, Nothing, Nothing, False)

        ' Clearing first ensures the lookup only sees the freshly fetched row. An ID of 0 instead
        ' adds a blank row for SaveRecord to fill.
        dsMain.ContentFile.Clear()
        If ContentFileID <> 0 Then
            dsMain.Merge(Main.Data.ContentFileGet(ContentFileID))
            moRecord = dsMain.ContentFile.FindByContentFileID(ContentFileID)
        Else
            moRecord = dsMain.ContentFile.NewContentFileRow
            dsMain.ContentFile.AddContentFileRow(moRecord)
        End If

        LoadFields()
    End Sub

#End Region

#Region "Save"

    Public Function SaveRecord(ByVal Prompt As Boolean) As MsgBoxResult

        ' Returns No so that a close goes ahead without saving anything.
        If moRecord Is Nothing OrElse Me.ReadOnly Then Return MsgBoxResult.No

        moRecord.ContentFileTypeID = CInt(cboContentFileType.SelectedValue)
        moRecord.ContentFileTitle = txtContentFileTitle.Text

        If FileFormat <> String.Empty Then
            moRecord.FileFormat = FileFormat
        End If

        moRecord.Inactive = chkInactive.Checked


        If sFilePath <> String.Empty Then
            moRecord.FileData = Util.ReadBinaryFile(sFilePath)
        End If
        ' Nothing changed counts as Yes, so OK and closing proceed silently.
        If Not Util.HasChanges(dsMain.ContentFile, Nothing) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = PromptSave("Content File Type Record", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        ' The timestamp is set only after the user confirms the save.
        moRecord.FileUpdated = Now
        If Not ValidateAll(True, Nothing) Then Return MsgBoxResult.Cancel

        ' A record needs a format, either from a file chosen now or one already stored.
        If Util.Empty(FileFormat) AndAlso moRecord.IsFileFormatNull Then
            MsgBox("Please select a file", MsgBoxStyle.Exclamation)
            Return MsgBoxResult.Cancel
        End If

        'Perform Save
        Try
            ' Image.FromFile keeps the picture file locked until the image is disposed, so the preview
            ' is released once the save goes ahead.
            DisposeFile()
            ' Only changed rows are sent. The result replaces the table, and its first row becomes
            ' the current record.
            Dim mdsResults As M2Common.DB = Main.Data.ContentFileUpdate(CType(dsMain.GetChanges, M2Common.DB))
            dsMain.ContentFile.Clear()
            dsMain.Merge(mdsResults)

            moRecord = dsMain.ContentFile(0)

            LoadFields()
            PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes

        Catch ex As Exception
            ExBox(ex, MsgBoxStyle.Critical, "Error Saving OrgGroup Type")
            Return MsgBoxResult.Cancel
        End Try

    End Function

#End Region

#Region "Board Logo"
    Private Sub lnkBoardLogoBrowse_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkBoardLogoBrowse.LinkClicked

        ofdBrowse.Title = "Select Logo Image"

        If ofdBrowse.ShowDialog <> DialogResult.Cancel Then
            LoadBoardLogo(ofdBrowse.FileName)

            msBoardLogoNewPath = ofdBrowse.FileName
        End If

    End Sub

    Private Sub LoadBoardLogo(ByVal sPath As String)
        If Not sPath Is Nothing Then

            If File.Exists(sPath) Then
                ' For example, a path ending in logo.png gives png.
                Dim ext As String = Path.GetExtension(sPath).Replace(".", "")

                ' The previous preview is disposed before the new file is opened, releasing its
                ' file lock.
                DisposeFile()
                oImage = Image.FromFile(sPath)
                sFilePath = sPath
                FileFormat = ext
                LoadBoardLogo(oImage, ext)
            End If

        End If
    End Sub

    Private Sub LoadBoardLogo(ByVal oImage As Image, ByVal sFormat As String)

        pbBoardLogo.Image = oImage
    End Sub

    Public Sub DisposeFile()
        ' The picture box's image is disposed and cleared so the control never paints a disposed
        ' image.
        If Not pbBoardLogo.Image Is Nothing Then
            CType(pbBoardLogo.Image, Image).Dispose()
            pbBoardLogo.Image = Nothing
        End If
    End Sub

#End Region
End Class
