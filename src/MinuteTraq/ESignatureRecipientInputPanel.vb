Option Compare Text

Imports ElteVia.Models.PresentationModels.ESignatureModels
Imports MinuteTraqMisc.Enums

''' <summary>
''' One recipient row of the e-signature window: signing order (with a grip to drag the row to
''' another place in the order), name, e-mail, whether the recipient signs or only gets a copy,
''' and a link that removes the row. The row keeps the recipient's tags, which the tagging page
''' sets.
''' </summary>
Public Class ESignatureRecipientInputPanel
    Inherits System.Windows.Forms.Panel

    Public Const RowHeight As Integer = 30

    Private ReadOnly lblGrip As New Label
    Private ReadOnly lblOrder As New Label
    Private ReadOnly txtName As New TextBox
    Private ReadOnly txtEmail As New TextBox
    Private ReadOnly cboRole As New ComboBox
    Private ReadOnly lnkRemove As New LinkLabel

    Private mSigningOrder As Short
    Private mTags As New List(Of Tag)

    ''' <summary>The Remove link was clicked.</summary>
    Public Event RemoveRequested(ByVal sender As ESignatureRecipientInputPanel)
    ''' <summary>The left button went down on the grip; the form moves the row from here on.</summary>
    Public Event DragStarted(ByVal sender As ESignatureRecipientInputPanel, ByVal e As MouseEventArgs)
    ''' <summary>Name, e-mail or role changed.</summary>
    Public Event Changed(ByVal sender As ESignatureRecipientInputPanel)

    Public Sub New()
        Height = RowHeight
        Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right

        lblGrip.Text = "::"
        lblGrip.Cursor = Cursors.SizeNS
        lblGrip.SetBounds(2, 6, 14, 18)
        lblOrder.TextAlign = ContentAlignment.MiddleRight
        lblOrder.SetBounds(16, 6, 22, 18)
        txtName.SetBounds(44, 4, 190, 22)
        txtEmail.SetBounds(240, 4, 220, 22)
        cboRole.DropDownStyle = ComboBoxStyle.DropDownList
        cboRole.Items.AddRange(New Object() {"Needs to Sign", "Receives a Copy"})
        cboRole.SelectedIndex = RecipientRole.Signer
        cboRole.SetBounds(466, 4, 130, 22)
        lnkRemove.Text = "Remove"
        lnkRemove.SetBounds(604, 8, 60, 18)

        Controls.AddRange(New Control() {lblGrip, lblOrder, txtName, txtEmail, cboRole, lnkRemove})

        ' Names already known as recipients are offered while typing.
        txtName.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtName.AutoCompleteSource = AutoCompleteSource.CustomSource
        For Each oRecipient As M2Common.DB_1_0.RecipientRow In Main.Data.Cache.Recipient.Select("Inactive=False AND RecipientName IS NOT NULL")
            txtName.AutoCompleteCustomSource.Add(oRecipient.RecipientName)
        Next

        AddHandler lnkRemove.LinkClicked, Sub(s, e) RaiseEvent RemoveRequested(Me)
        AddHandler lblGrip.MouseDown, Sub(s, e)
                                          If e.Button = MouseButtons.Left Then RaiseEvent DragStarted(Me, e)
                                      End Sub
        AddHandler txtName.Leave, AddressOf txtName_Leave
        AddHandler txtName.TextChanged, Sub(s, e) RaiseEvent Changed(Me)
        AddHandler txtEmail.TextChanged, Sub(s, e) RaiseEvent Changed(Me)
        AddHandler cboRole.SelectedIndexChanged, Sub(s, e) RaiseEvent Changed(Me)
    End Sub

    ''' <summary>
    ''' A known recipient's e-mail fills an empty e-mail box.
    ''' </summary>
    Private Sub txtName_Leave(ByVal sender As Object, ByVal e As EventArgs)
        If txtEmail.Text.Trim.Length > 0 OrElse txtName.Text.Trim.Length = 0 Then Return
        Dim oRecipient As M2Common.DB_1_0.RecipientRow = M2Common.Util.FindRowT(Of M2Common.DB_1_0.RecipientRow)(Main.Data.Cache.Recipient,
            "RecipientName=" & M2Common.Util.SQLStr(txtName.Text.Trim) & " AND Email IS NOT NULL", Nothing, DataViewRowState.CurrentRows)
        If oRecipient IsNot Nothing Then txtEmail.Text = oRecipient.Email
    End Sub

    Public Property RecipientName As String
        Get
            Return txtName.Text.Trim
        End Get
        Set(ByVal value As String)
            txtName.Text = value
        End Set
    End Property

    Public Property Email As String
        Get
            Return txtEmail.Text.Trim
        End Get
        Set(ByVal value As String)
            txtEmail.Text = value
        End Set
    End Property

    Public Property Role As RecipientRole
        Get
            Return CType(cboRole.SelectedIndex, RecipientRole)
        End Get
        Set(ByVal value As RecipientRole)
            cboRole.SelectedIndex = value
        End Set
    End Property

    Public Property SigningOrder As Short
        Get
            Return mSigningOrder
        End Get
        Set(ByVal value As Short)
            mSigningOrder = value
            lblOrder.Text = value & "."
        End Set
    End Property

    ''' <summary>
    ''' The order number and the grip show only while the signing order is set.
    ''' </summary>
    Public Property ShowSigningOrder As Boolean
        Get
            Return lblOrder.Visible
        End Get
        Set(ByVal value As Boolean)
            lblOrder.Visible = value
            lblGrip.Visible = value
        End Set
    End Property

    Public Property Tags As List(Of Tag)
        Get
            Return mTags
        End Get
        Set(ByVal value As List(Of Tag))
            mTags = If(value, New List(Of Tag))
        End Set
    End Property

    ''' <summary>
    ''' A recipient needs a name and an e-mail address.
    ''' </summary>
    Public ReadOnly Property IsComplete As Boolean
        Get
            Return RecipientName.Length > 0 AndAlso Email.Contains("@")
        End Get
    End Property

    Public ReadOnly Property IsEmpty As Boolean
        Get
            Return RecipientName.Length = 0 AndAlso Email.Length = 0
        End Get
    End Property

    Public Function ToUser() As ESignatureUser
        Return New ESignatureUser With {.Name = RecipientName, .Email = Email, .Role = Role, .SigningOrder = SigningOrder, .Tags = mTags.ToList()}
    End Function

    Public Shared Function FromUser(ByVal user As ESignatureUser) As ESignatureRecipientInputPanel
        Dim oPanel As New ESignatureRecipientInputPanel
        oPanel.RecipientName = user.Name
        oPanel.Email = user.Email
        oPanel.Role = user.Role
        oPanel.SigningOrder = user.SigningOrder
        If user.Tags IsNot Nothing Then oPanel.Tags = user.Tags.ToList()
        Return oPanel
    End Function

    ''' <summary>
    ''' Used on the tagging page, where recipients are chosen by this text.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return RecipientName & " <" & Email & ">"
    End Function

End Class
