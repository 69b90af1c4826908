' Drives the user account form's editing rules: checks the delegate list, shows or hides the
' password confirmation, turns the expiry date on and off, imports a signature image, autofills
' fields from the user's name and links the clerk permission checkboxes. A signature click browses
' for an image, and SignatureCleanImage hands a background pass to the loading dialog, which
' writes a cropped PNG with transparent light pixels to a temp file that is then loaded. Typing in
' txtUserName fills the name, email and login boxes through merge patterns, and editing a name box
' rebuilds txtUserName through ModifyFullname. mfSkipAutofill stops these two paths from calling
' each other, and mfIsLoading holds both back, along with the calendar drop-down, while it is set.
Option Compare Text
Imports M2Common.Util
Imports MinuteTraq.Forms.Maint
Imports MinuteTraq.GarnoDor.Controls
Imports System.Threading
Partial Public Class frmUserAccount
    Inherits MinuteTraq.GarnoDor.Controls.Form

    Friend WithEvents dsMain As M2Common.DB

    ''' <summary>
    ''' The account row being edited; its UserID scopes the delegate lookups and its RecipientID
    ''' feeds the recipient link.
    ''' </summary>
    Private moRecord As M2Common.DB_1_0.UserAccountRow
    Private mfIsLoading As Boolean
    ''' <summary>
    ''' Decides whether turning Clerk on enables and auto-checks the boards-and-commissions box or
    ''' hides it.
    ''' </summary>
    Private hasBnC As Boolean
#Region " Delegate "
    Private Sub txtUserDelegate_DeletedItem(ByVal sender As MinuteTraq.GarnoDor.Controls.CSVBox, ByVal e As MinuteTraq.GarnoDor.Controls.CSVBoxItem) Handles txtUserDelegate.DeletedItem
        ' The filter is built by concatenation, so e.Value goes in unquoted as a value compared
        ' with DelegateUserID; only the first match is deleted.
        Dim rows() As M2Common.DB_1_0.UserDelegateRow = dsMain.UserDelegate.Select("UserID=" & moRecord.UserID & " AND DelegateUserID=" & e.Value)
        If Not (rows Is Nothing Or rows.Length <= 0) Then
            rows(0).Delete()
        End If
    End Sub

    Private Sub txtUserDelegate_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtUserDelegate.Validate
        ' The self-delegation check runs only once the duplicate check passes, so the user sees
        ' one error at a time.
        If Not IsValidUniqueConstraint(dsMain.UserDelegate) Then
            e.SetError("Duplicate User found... You may only list a user one time in this box.")
        Else
            ' A row whose user and delegate are both this account's ID means the account lists
            ' itself as its own delegate.
            If dsMain.UserDelegate.FindByUserIDDelegateUserID(moRecord.UserID, moRecord.UserID) IsNot Nothing Then
                e.SetError("A user can NOT delegate to themselves.")
            End If
        End If

    End Sub
#End Region
#Region " Password "
    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        ' The confirmation pair shows only while a password is typed; clearing the password hides
        ' it again.
        lblPasswordConfirm.Visible = Not txtPassword.IsEmpty
        txtPasswordConfirm.Visible = Not txtPassword.IsEmpty
    End Sub
#End Region
#Region " Recipient "
    Private Sub lnkEditRecipient_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEditRecipient.LinkClicked
        ' The link does nothing for an account with no recipient.
        If Not moRecord.IsRecipientIDNull Then
            Main.App.OpenRecipient(moRecord.RecipientID)
        End If
    End Sub
#End Region
#Region " SecurityAccountExpires "
    Private Sub chkAccountExpires_AfterCheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSecurityAccountExpires.AfterCheckStateChanged

        'Restrict box state
        txtSecurityExpires.Enabled = chkSecurityAccountExpires.Checked

        ' During loading, setting the check state only enables the date box; focus and the
        ' calendar drop-down happen only on a change the user makes.
        If txtSecurityExpires.Enabled AndAlso Not mfIsLoading Then
            txtSecurityExpires.Focus()
            txtSecurityExpires.DropDownCalendar(Me, Nothing)
        End If

    End Sub

    Private Sub txtSecurityAccountExpiresOn_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSecurityExpires.EnabledChanged
        ' Unchecking disables the box, and that raises this handler, which clears both Value and
        ' Text so a disabled expiry holds no date.
        If Not txtSecurityExpires.Enabled Then
            txtSecurityExpires.Value = Nothing
            txtSecurityExpires.Text = ""
        End If
    End Sub
#End Region
#Region " Signature "
    Private Sub pbSignature_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbSignature.Click
        Dim oMouseArgs As System.Windows.Forms.MouseEventArgs = TryCast(e, System.Windows.Forms.MouseEventArgs)
        ' A left click, or a click raised without mouse data, opens the image browser; a right
        ' click does nothing here.
        If oMouseArgs Is Nothing OrElse oMouseArgs.Button <> System.Windows.Forms.MouseButtons.Right Then
            Dim sPath As String = MinuteTraq.MTCUtil.StandardUtil.BrowseImage("Choose User Signature")
            ' The cleaned PNG's temp path replaces the chosen path, so LoadUserSignature loads the
            ' processed image, not the original.
            sPath = SignatureCleanImage(sPath, True)
            LoadUserSignature(sPath, True)
        End If
    End Sub

    Private Function SignatureCleanImage(ByVal sPath As String, ByVal fWarnIfTooTall As Boolean) As String
        ' A path Empty treats as blank, such as a cancelled browse, comes back unchanged and no
        ' temp file or background pass is started.
        If Empty(sPath) Then
            Return sPath
        End If

        Dim sTempFile As String = Main.Data.CreateTempFile("Png", "signature")
        ' WaitCallback takes one Object, so the path, the warning flag and the temp file are
        ' packed in that order, and the thread entry unpacks them by the same positions.
        Dim oArgs As Object() = New Object() {sPath, fWarnIfTooTall, sTempFile}
        Main.App.OpenLoading("Processing", New WaitCallback(AddressOf SignatureCleanImageThreadEntry), oArgs)
        Return sTempFile
    End Function

    Private Sub SignatureCleanImageThreadEntry(ByVal args As Object)
        Dim oArgs As Object() = CType(args, Object())
        Dim sPath As String = CStr(oArgs(0))
        Dim fWarnIfTooTall As Boolean = CBool(oArgs(1))
        Dim sTempFile As String = CStr(oArgs(2))

        If Not Empty(sPath) Then
            Dim oImage As Bitmap
            ' Drawing the file into a new Bitmap lets Using release the source file while the
            ' working copy, a 32-bit ARGB bitmap, can take transparent pixels through SetPixel.
            Using oSource As New Bitmap(sPath)
                oImage = New Bitmap(oSource.Width, oSource.Height)
                Using oDraw As Graphics = Graphics.FromImage(oImage)
                    oDraw.DrawImage(oSource, New Rectangle(0, 0, oSource.Width, oSource.Height))
                End Using
            End Using

            Dim cTransparent As Color = Color.FromArgb(0, 255, 255, 255)
            ' The bounds start inverted so the first dark pixel sets all four edges; if no pixel
            ' is dark, iRight stays 0 and iLeft stays at MaxValue, which picks the full-size
            ' branch.
            Dim iLeft As Integer = Integer.MaxValue
            Dim iTop As Integer = Integer.MaxValue
            Dim iRight As Integer = 0
            Dim iBottom As Integer = 0
            Dim rCrop As Rectangle

            For y As Integer = 0 To oImage.Height - 1
                For x As Integer = 0 To oImage.Width - 1
                    Dim cPixel As Color = oImage.GetPixel(x, y)
                    ' Rec. 709 luma weights give a value from 0 to 255; it is taken from the pixel
                    ' as read, so alpha plays no part in it.
                    Dim fLuminance As Single = CSng(0.2126 * cPixel.R + 0.7152 * cPixel.G + 0.0722 * cPixel.B)
                    ' Pixels brighter than 235 or with alpha under 50 become transparent white,
                    ' which removes paper background and faint noise.
                    If fLuminance > 235 Or cPixel.A < 50 Then
                        oImage.SetPixel(x, y, cTransparent)
                    End If
                    ' Only pixels darker than 200 extend the crop, so greys from 200 to 235 stay
                    ' visible but never widen the bounds.
                    If fLuminance < 200 Then
                        If x > iRight Then
                            iRight = x
                        End If
                        If x < iLeft Then
                            iLeft = x
                        End If
                        If y > iBottom Then
                            iBottom = y
                        End If
                        If y < iTop Then
                            iTop = y
                        End If
                    End If
                Next
            Next

            ' The crop starts 8 pixels before the first dark pixel on each axis. For dark pixels
            ' spanning x 20 to 120 and y 10 to 50, the rectangle is (12, 2) with a size of 109 by
            ' 49. An image with no dark pixels keeps its full size.
            If iRight < iLeft Then
                rCrop = New Rectangle(0, 0, oImage.Width, oImage.Height)
            Else
                rCrop = New Rectangle(iLeft - 8, iTop - 8, iRight - iLeft + 9, iBottom - iTop + 9)
            End If
            ' The target has the crop's size and is drawn from the source rectangle in pixel
            ' units, so the signature is cut out at 1:1 with no scaling.
            Dim oCropped As New Bitmap(rCrop.Width, rCrop.Height)
            Dim oGraphics As Graphics = Graphics.FromImage(oCropped)
            oGraphics.DrawImage(oImage, New Rectangle(0, 0, rCrop.Width, rCrop.Height), rCrop, GraphicsUnit.Pixel)
            oGraphics.Dispose()
            oImage.Dispose()
            ' PNG keeps the transparency set above.
            oCropped.Save(sTempFile, System.Drawing.Imaging.ImageFormat.Png)
            oCropped.Dispose()

            MinuteTraqApp.CloseLoading(Nothing)

            ' The warning fires when the crop is taller than half its width: 109 by 49 passes
            ' because 49 is under 54.5, while 100 by 60 warns. The full-size fallback is checked
            ' too.
            If fWarnIfTooTall AndAlso rCrop.Height > rCrop.Width * 0.5 Then
                MessageBox.Show("This signature image may be too tall for its width. It is possible that there are marks in the image that are preventing MinuteTraq from being able to crop the image. You may need to clean the image, or crop it yourself, before it can be used in " & Main.ProgramName & ".", "MinuteTraq", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        End If
    End Sub

    Private Sub lblSignatureHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSignatureHelp.Click

    End Sub
#End Region
    ''' <summary>
    ''' Runs only with auto-fill checked and outside loading. mfSkipAutofill stays set for the whole
    ''' pass so the name boxes' TextChanged handlers skip ModifyFullname instead of rewriting the
    ''' username.
    ''' </summary>
    Public Sub AutofillFields()
        If Not chkAutoFill.Checked Then Exit Sub
        If mfSkipAutofill Or mfIsLoading Then
            Exit Sub
        End If
        mfSkipAutofill = True
        AutofillField(txtFirstName, "{FirstName}")
        AutofillField(txtMiddleName, "{MiddleName}")
        AutofillField(txtLastName, "{LastName}")
        AutofillField(txtEmail, Main.Data.AgencySettings.UserAccountDefaultEmailPattern)
        AutofillField(txtUserLogin, Main.Data.AgencySettings.UserAccountDefaultLoginPattern)
        ' Remembers the username that produced the current values, so the next pass can tell
        ' whether each box still holds untouched autofill text.
        msLastAutofillUsername = txtUserName.Text
        mfSkipAutofill = False
    End Sub
    Public Sub AutofillField(ByVal oTextbox As TextBox, ByVal sMergeFields As String)

        ' A box is overwritten only when empty or still equal to what the previous username
        ' produced, compared without case under Option Compare Text, so the user's own edits are
        ' kept.
        If oTextbox.Text.Length <= 0 OrElse oTextbox.Text = ResolveMergeFields(msLastAutofillUsername, sMergeFields) Then
            Dim sResolvedMergeFields As String = ResolveMergeFields(txtUserName.Text, sMergeFields)
            ' A leftover brace means a placeholder could not be resolved, for example
            ' {MiddleInitial} with no middle name, so the box is cleared rather than showing the
            ' raw field.
            If Not sResolvedMergeFields.Contains("{") Then
                oTextbox.Text = sResolvedMergeFields
            Else
                oTextbox.Text = ""
            End If
        End If

    End Sub
    ''' <summary>
    ''' Splits the username into parts and substitutes them into the pattern. "John Adam Smith"
    ''' gives first John, middle Adam, last Smith; "Smith, John A" gives last Smith, first John,
    ''' middle A. Words after the third are ignored.
    ''' </summary>
    Private Function ResolveMergeFields(ByVal sUsername As String, ByVal sText As String) As String
        ' A blank username leaves every placeholder in place, which makes AutofillField clear the
        ' box.
        If Empty(sUsername) Then
            Return sText
        End If

        ' A comma anywhere marks the last-name-first format.
        Dim hasOldNameFormat As Boolean = sUsername.Contains(",")

        'Break out the username into different fields
        Dim sFirstName As String = ""
        Dim sMiddleName As String = ""
        Dim sLastName As String = ""

        ' Splitting on single spaces means a doubled space yields an empty word that takes up a
        ' position.
        Dim namesplit As String() = Ne(sUsername, "").Split(" ")
        If namesplit.Length = 1 Then
            If hasOldNameFormat Then
                sLastName = namesplit(0)
            Else
                sFirstName = namesplit(0)
            End If
        ElseIf namesplit.Length = 2 Then
            If hasOldNameFormat Then
                sLastName = namesplit(0)
                sFirstName = namesplit(1)
            Else
                sFirstName = namesplit(0)
                sLastName = namesplit(1)
            End If
        ElseIf namesplit.Length >= 3 Then
            If hasOldNameFormat Then
                sLastName = namesplit(0)
                sFirstName = namesplit(1)
                sMiddleName = namesplit(2)
            Else
                sFirstName = namesplit(0)
                sMiddleName = namesplit(1)
                sLastName = namesplit(2)
            End If
        End If
        ' The comma is stripped after the split because the last-name-first format carries it on
        ' the first word.
        sLastName = sLastName.Replace(",", "")

        Dim sNewText As Text.StringBuilder = New Text.StringBuilder(sText)

        'Replace
        sNewText.Replace("{FirstName}", sFirstName)
        sNewText.Replace("{MiddleName}", sMiddleName)
        sNewText.Replace("{LastName}", sLastName)

        ' Initials are replaced only for parts that exist, so a missing part leaves its
        ' placeholder for AutofillField to detect.
        If Not Empty(sFirstName) Then sNewText.Replace("{FirstInitial}", sFirstName.Substring(0, 1).ToUpper())
        If Not Empty(sMiddleName) Then sNewText.Replace("{MiddleInitial}", sMiddleName.Substring(0, 1).ToUpper())
        If Not Empty(sLastName) Then sNewText.Replace("{LastInitial}", sLastName.Substring(0, 1).ToUpper())

        Return sNewText.ToString()
    End Function
    ''' <summary>
    ''' Set during an autofill pass to block the name-box handlers from feeding back into
    ''' txtUserName.
    ''' </summary>
    Private mfSkipAutofill As Boolean

    Private Sub Name_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserName.TextChanged
        AutofillFields()
    End Sub
    Private Sub txtFirstName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirstName.TextChanged
        ModifyFullname(0, txtFirstName.Text)
    End Sub
    Private Sub txtMiddleName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMiddleName.TextChanged
        ModifyFullname(1, txtMiddleName.Text)
    End Sub
    Private Sub txtLastName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLastName.TextChanged
        ModifyFullname(2, txtLastName.Text)
    End Sub
    ''' <summary>
    ''' nameIndex is 0, 1 or 2 for first, middle and last. In the comma format the leading "Smith,"
    ''' is moved to the end so the list reads first to last, then moved back with its comma: "Smith,
    ''' John" with first name "Jim" becomes "Smith, Jim".
    ''' </summary>
    Private Sub ModifyFullname(ByVal nameIndex As String, ByVal sName As String)
        If mfSkipAutofill Or mfIsLoading Then Exit Sub
        If Not chkAutoFill.Checked Then Exit Sub
        'determine if old name format is being used
        Dim hasOldNameFormat As Boolean = txtUserName.Text.Contains(",")
        'Handle Name Fields
        Dim splitName As List(Of String) = New List(Of String)(txtUserName.Text.Split(New Char() {" "c}))
        If hasOldNameFormat AndAlso splitName.Count > 0 Then
            Dim hasLastName As String = splitName(0).Replace(",", "")
            splitName.RemoveAt(0)
            splitName.Add(hasLastName)
        End If
        If nameIndex = 0 Then
            If splitName.Count > 0 Then
                splitName(nameIndex) = sName
            Else
                splitName.Insert(nameIndex, sName)
            End If
        End If
        If nameIndex = 1 Then
            ' The middle word is replaced only when three or more words exist; otherwise it is
            ' inserted at position 1, so "John Smith" with middle "A" becomes "John A Smith".
            If splitName.Count >= 3 Then
                splitName(nameIndex) = sName
            Else
                splitName.Insert(nameIndex, sName)
            End If
        End If
        If nameIndex = 2 Then
            ' With one word or none, the last name is appended; otherwise it replaces the final
            ' word.
            If splitName.Count <= 1 Then
                splitName.Insert(splitName.Count, sName)
            Else
                splitName(splitName.Count - 1) = sName
            End If
        End If
        If hasOldNameFormat Then
            Dim hasLastName As String = splitName(splitName.Count - 1) & ","
            splitName.RemoveAt(splitName.Count - 1)
            splitName.Insert(0, hasLastName)
        End If
        ' This assignment raises txtUserName.TextChanged and so AutofillFields, whose guard stops
        ' the name boxes from calling back here.
        txtUserName.Text = String.Join(" ", splitName.ToArray)
        ' Clearing a middle part leaves a doubled space: "John A Smith" with the middle cleared
        ' joins to "John  Smith" and collapses to "John Smith".
        txtUserName.Text = txtUserName.Text.Replace("  ", " ")
    End Sub

#Region "Boards and Commissions"

    Private msLastAutofillUsername As String

    ''' <summary>
    ''' The boards-and-commissions box goes through the same check as the other clerk boxes.
    ''' </summary>
    Private Sub chkBoardsAndCommissions_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkClerkBoardsAndCommissions.CheckedChanged
        RefreshClerkCheckboxes()
    End Sub
#End Region
#Region "Delegate"
    Private Sub gridUserDepartment_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridUserDepartment.InitializeLayout
    End Sub
#End Region

    Private Sub chkClerk_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkClerk.CheckedChanged
        ' Turning Clerk on enables the sub-permissions and, if none is checked, checks them all,
        ' including boards and commissions only when hasBnC is set.
        If chkClerk.Checked Then
            chkClerkAgenda.Enabled = True
            chkClerkMinutes.Enabled = True
            chkClerkLetterFactory.Enabled = True
            If hasBnC Then
                chkClerkBoardsAndCommissions.Enabled = True
            Else
                chkClerkBoardsAndCommissions.Hide()
            End If
            If Not chkClerkAgenda.Checked AndAlso Not chkClerkMinutes.Checked AndAlso Not chkClerkLetterFactory.Checked AndAlso Not chkClerkBoardsAndCommissions.Checked Then
                chkClerkAgenda.Checked = True
                chkClerkMinutes.Checked = True
                chkClerkLetterFactory.Checked = True
                If hasBnC Then
                    chkClerkBoardsAndCommissions.Checked = True
                End If
            End If
        Else
            ' Turning Clerk off disables and unchecks every sub-permission; each uncheck raises
            ' RefreshClerkCheckboxes, which finds Clerk already unchecked.
            chkClerkAgenda.Enabled = False
            chkClerkMinutes.Enabled = False
            chkClerkLetterFactory.Enabled = False
            chkClerkBoardsAndCommissions.Enabled = False
            chkClerkAgenda.Checked = False
            chkClerkMinutes.Checked = False
            chkClerkLetterFactory.Checked = False
            chkClerkBoardsAndCommissions.Checked = False
        End If
    End Sub

    Private Sub chkClerkAgenda_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkClerkAgenda.CheckedChanged
        RefreshClerkCheckboxes()
    End Sub

    Private Sub chkClerkMinutes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkClerkMinutes.CheckedChanged
        RefreshClerkCheckboxes()
    End Sub

    Private Sub chkClerkLetterFactory_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkClerkLetterFactory.CheckedChanged
        RefreshClerkCheckboxes()
    End Sub
    Private Sub RefreshClerkCheckboxes()
        ' While Clerk is enabled, clearing the last checked sub-permission unchecks Clerk itself,
        ' so Clerk is never left on with no sub-permission checked.
        If chkClerk.Enabled AndAlso Not chkClerkAgenda.Checked AndAlso Not chkClerkMinutes.Checked AndAlso Not chkClerkLetterFactory.Checked AndAlso Not chkClerkBoardsAndCommissions.Checked Then
            chkClerk.Checked = False
        End If
    End Sub

    Private Sub pgeOther_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pgeOther.Paint

    End Sub
End Class
