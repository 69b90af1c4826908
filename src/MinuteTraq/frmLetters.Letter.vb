Imports M2Common.DB_1_0

' Starting a new letter of a type for a recipient, which the factory does when the recipient has
' no letter of that type yet (or the user chose a new one), and the designer's width constant.
Partial Class frmLetters

    ' The number the designer uses for the summary column's position, the Zip box's length and the
    ' e-mail check box's height.
    Private Const CWeightLetterSummary As Integer = 10

    ''' <summary>
    ''' Adds a letter of the type to these minutes for the recipient, addressed from the recipient
    ''' record (the columns both tables have: name, company, address, e-mail, how to send it), and
    ''' shows it in the tree.
    ''' </summary>
    Private Function CreateLetter(ByVal oRecipient As RecipientRow, ByVal iLetterType As LetterType) As LetterRow
        Dim oLetter As LetterRow = dsMain.Letter.NewLetterRow
        oLetter.MinutesID = moRecord.MinutesID
        oLetter.RecipientID = oRecipient.RecipientID
        oLetter.LetterTypeID = CByte(iLetterType)
        For Each oColumn As DataColumn In dsMain.Letter.Columns
            If oColumn.ReadOnly OrElse oColumn.AutoIncrement Then Continue For
            If Not oRecipient.Table.Columns.Contains(oColumn.ColumnName) Then Continue For
            Select Case oColumn.ColumnName
                Case "MinutesID", "RecipientID", "LetterTypeID"
                Case Else
                    If Not oRecipient.IsNull(oColumn.ColumnName) Then oLetter(oColumn) = oRecipient(oColumn.ColumnName)
            End Select
        Next
        If oLetter.IsNull("Addressee") AndAlso Not oRecipient.IsRecipientNameNull Then oLetter.Addressee = oRecipient.RecipientName
        dsMain.Letter.AddLetterRow(oLetter)
        ' The tree shows the letter under its type; its items are added under it.
        AddNode(oLetter)
        Return oLetter
    End Function

End Class
