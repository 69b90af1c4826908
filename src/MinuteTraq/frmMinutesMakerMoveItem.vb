Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls

''' <summary>
''' Picks the section of the minutes that the selected items move to, and the text of the
''' statement left in their old place (frmMinutes, move items). The caller reads SectionID and
''' builds each placeholder with ResolvePlaceholderText.
''' </summary>
Public Class frmMinutesMakerMoveItem

    Private dsMain As M2Common.DB

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        txtPlaceholderText.Text = "[Title] (moved to [Section])"
    End Sub

    ''' <summary>
    ''' Shows the dialog for the minutes in ds, seeded with the first selected item.
    ''' </summary>
    Public Function ShowForm(ByVal ds As M2Common.DB, ByVal Item As MinutesItemRow) As DialogResult
        dsMain = ds
        cboSectionID.Items.Clear()
        ' Sections and consent agendas of the same minutes, other than the item's own section.
        Dim sFilter As String = "MinutesItemTypeID IN (" & CInt(MinuteTraqMisc.Enums.MinutesItemType.Section) & "," & CInt(MinuteTraqMisc.Enums.MinutesItemType.ConsentAgenda) & ")" & _
            " AND MinutesID = " & Item.MinutesID & " AND MinutesItemID <> " & Item.MinutesItemID
        If Not Item.IsParentItemIDNull Then sFilter &= " AND MinutesItemID <> " & Item.ParentItemID
        For Each oSection As MinutesItemRow In ds.MinutesItem.Select(sFilter, "ItemNum")
            cboSectionID.Items.Add(CLng(oSection.MinutesItemID), SectionTitle(oSection))
        Next
        If cboSectionID.Items.Count = 0 Then
            MsgBox("There is no other section to move the item to.", MsgBoxStyle.Information, Me.Text)
            Return System.Windows.Forms.DialogResult.Cancel
        End If
        lblPreview.Text = ResolvePlaceholderText(Item, True)
        Tag = Item
        Return ShowDialog()
    End Function

    ''' <summary>
    ''' The MinutesItemID of the section the items move to.
    ''' </summary>
    Public ReadOnly Property SectionID() As Integer
        Get
            Return CInt(cboSectionID.SelectedValueLong)
        End Get
    End Property

    ''' <summary>
    ''' The text left in the moved items' place, with its [Title], [ItemNum] and [Section] fields.
    ''' </summary>
    Public ReadOnly Property PlaceholderText() As String
        Get
            Return txtPlaceholderText.Text.Trim
        End Get
    End Property

    ''' <summary>
    ''' The placeholder text for one moved item, with its fields filled in. Preview marks a section
    ''' not chosen yet.
    ''' </summary>
    Public Function ResolvePlaceholderText(ByVal Item As MinutesItemRow, ByVal Preview As Boolean) As String
        Dim sSection As String = String.Empty
        If cboSectionID.SelectedValue IsNot Nothing AndAlso dsMain IsNot Nothing Then
            Dim oSection As MinutesItemRow = dsMain.MinutesItem.FindByMinutesItemID(SectionID)
            If oSection IsNot Nothing Then sSection = SectionTitle(oSection)
        ElseIf Preview Then
            sSection = "(section)"
        End If
        Dim sText As String = PlaceholderText
        sText = sText.Replace("[Title]", If(Item.IsTitleNull, String.Empty, Item.Title))
        sText = sText.Replace("[ItemNum]", If(Item.IsItemNumNull, String.Empty, Item.ItemNum.ToString))
        sText = sText.Replace("[Section]", sSection)
        Return sText
    End Function

    Private Function SectionTitle(ByVal oSection As MinutesItemRow) As String
        Return If(oSection.IsTitleNull OrElse oSection.Title.Trim.Length = 0, "Section " & If(oSection.IsItemNumNull, "", oSection.ItemNum.ToString), oSection.Title)
    End Function

    Private Sub Placeholder_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSectionID.ValueChanged, txtPlaceholderText.ValueChanged
        If TypeOf Tag Is MinutesItemRow Then lblPreview.Text = ResolvePlaceholderText(DirectCast(Tag, MinutesItemRow), True)
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If ValidateAll(True) Then Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
