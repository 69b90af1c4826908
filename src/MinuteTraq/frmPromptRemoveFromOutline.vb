Imports M2Common
Imports M2Common.DB_1_0

''' <summary>
''' Confirms removing items from an agenda or minutes outline (frmAgenda and frmMinutes tree delete).
''' Yes removes them; UnlockItem tells the caller whether the legislative files on them are to be
''' unlocked so they can go on another meeting. The choice is offered only when one of the items
''' carries a legislative file that is locked by the clerk.
''' </summary>
Public Class frmPromptRemoveFromOutline

    ' Whether unlocking is offered (the check box's Visible reads False once the dialog is closed).
    Private mfUnlockOffered As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <param name="IsAgenda">True for agenda items (AgendaItemID), False for minutes items (MinutesItemID).</param>
    ''' <param name="ds">The outline's data set, holding the items and their legislative files.</param>
    ''' <param name="ItemIDs">The IDs of the items to remove.</param>
    Public Sub New(ByVal IsAgenda As Boolean, ByVal ds As M2Common.DB, ByVal ItemIDs() As Long)
        Me.New()

        Dim iLocked As Integer = 0
        For Each iID As Long In ItemIDs
            Dim oRow As DataRow
            If IsAgenda Then
                oRow = ds.AgendaItem.FindByAgendaItemID(iID)
            Else
                oRow = ds.MinutesItem.FindByMinutesItemID(iID)
            End If
            If oRow Is Nothing OrElse IsDBNull(oRow("ResolutionID")) Then Continue For
            Dim oResolution As ResolutionRow = ds.Resolution.FindByResolutionID(CLng(oRow("ResolutionID")))
            If oResolution IsNot Nothing AndAlso Not oResolution.IsClerkLockedNull Then iLocked += 1
        Next

        Me.Text = "Remove from " & If(IsAgenda, "Agenda", "Minutes")
        lblMessage.Text = "Remove the " & If(ItemIDs.Length = 1, "selected item", ItemIDs.Length & " selected items") & _
            " from the " & If(IsAgenda, "agenda", "minutes") & "?"
        mfUnlockOffered = iLocked > 0
        chkUnlockItem.Visible = mfUnlockOffered
        chkUnlockItem.Checked = iLocked > 0
    End Sub

    ''' <summary>
    ''' True when the legislative files on the removed items are to be unlocked.
    ''' </summary>
    Public ReadOnly Property UnlockItem() As Boolean
        Get
            Return mfUnlockOffered AndAlso chkUnlockItem.Checked
        End Get
    End Property

End Class
