' Shows and saves a set of numbered custom fields that belong to one DataRow, using numbered
' controls on a form. Each field's display name and required flag are kept in Data.AgencySettings,
' keyed by the row's table name and the field index. Each field's value is kept in the row column
' named by the field prefix plus the index. The form's controls are found by a recursive search
' for the name made from a control prefix plus the index. When a control is missing or has the
' wrong type, that index is skipped. Option Compare Text makes those name matches
' case-insensitive.
Option Compare Text

Imports Infragistics.Win.UltraWinEditors

Partial Public Class CustomFieldsHelper
    ''' <summary>
    ''' Fields are numbered from 1 to this count, inclusive. A count of zero or less makes every
    ''' load and save loop do nothing.
    ''' </summary>
    Private miNumFields As Integer
    ''' <summary>
    ''' Column names are built as prefix &amp; index. For example, a prefix P and index 3 give
    ''' column "P3".
    ''' </summary>
    Private msFieldPrefix As String
    Private msLabelPrefix As String
    Private msTextboxPrefix As String
    Private msCheckboxPrefix As String
    Private moRow As DataRow
    Private moForm As Form
    ''' <summary>
    ''' Only the four-argument constructor sets this value. After the form constructor it stays
    ''' Nothing.
    ''' </summary>
    Private msDefaultValue As String

    Public ReadOnly Property DefaultValue As String
        Get
            Return msDefaultValue
        End Get
    End Property

    ''' <summary>
    ''' Use this constructor when the fields are edited or configured on a form. Every Load and Save
    ''' method needs the form and the three control prefixes.
    ''' </summary>
    Public Sub New(oRow As DataRow, oForm As Form, iNumFields As Integer, sFieldPrefix As String, sLabelPrefix As String, sTextboxPrefix As String, sCheckboxPrefix As String)
        miNumFields = iNumFields
        msFieldPrefix = sFieldPrefix
        msLabelPrefix = sLabelPrefix
        msTextboxPrefix = sTextboxPrefix
        msCheckboxPrefix = sCheckboxPrefix
        moRow = oRow
        moForm = oForm
    End Sub

    ''' <summary>
    ''' This constructor stores no form. Every control lookup then fails inside FindControlIn, gets
    ''' caught, and returns Nothing. So only GetFieldValue is useful, and SaveFieldValues would
    ''' write Nothing to every field.
    ''' </summary>
    Public Sub New(oRow As DataRow, iNumFields As Integer, sFieldPrefix As String, sDefaultValue As String)
        miNumFields = iNumFields
        msFieldPrefix = sFieldPrefix
        msDefaultValue = sDefaultValue
        moRow = oRow
    End Sub

    ''' <summary>
    ''' Each label's text is set to the configured name, and the label is hidden when that name is
    ''' empty. The function returns True if at least one label received a non-empty name, so callers
    ''' can hide the whole group when none are configured.
    ''' </summary>
    Public Function LoadLabels() As Boolean
        Dim fAnyVisible As Boolean = False
        For iIndex As Integer = 1 To miNumFields
            Dim oLabel As GarnoDor.Controls.Label = FindLabel(iIndex)
            If oLabel IsNot Nothing Then
                oLabel.Text = GetFieldName(iIndex)
                oLabel.Visible = Not M2Common.Util.Empty(oLabel.Text)
                If Not M2Common.Util.Empty(oLabel.Text) Then
                    fAnyVisible = True
                End If
            End If
        Next
        Return fAnyVisible
    End Function

    ''' <summary>
    ''' When the flag is True, the boxes are set up for data entry: each box shows the row's value,
    ''' is visible only if a name is configured, and is required as configured. When the flag is
    ''' False, each box shows the field name instead, for the editing that SaveFieldNamesAndRequired
    ''' reads back.
    ''' </summary>
    Public Sub LoadTextBoxes(sLoadValues As Boolean)
        For iIndex As Integer = 1 To miNumFields
            Dim oTextBox As GarnoDor.Controls.TextBox = FindTextbox(iIndex)
            If oTextBox IsNot Nothing Then
                If sLoadValues Then
                    oTextBox.Text = GetFieldValue(Of String)(iIndex, "")
                    ' Visibility depends on the field's name, not its value. A field with no name
                    ' stays hidden even if the row holds data for it.
                    oTextBox.Visible = Not M2Common.Util.Empty(GetFieldName(iIndex))
                    oTextBox.RequiredField = GetFieldRequired(iIndex)
                Else
                    oTextBox.Text = GetFieldName(iIndex)
                End If
            End If
        Next
    End Sub

    Public Sub LoadCheckboxes()
        For iIndex As Integer = 1 To miNumFields
            Dim oCheckBox As UltraCheckEditor = FindCheckbox(iIndex)
            If oCheckBox IsNot Nothing Then
                oCheckBox.Checked = GetFieldRequired(iIndex)
            End If
        Next
    End Sub

    ''' <summary>
    ''' An index is saved only when both its checkbox and its textbox exist. This writes to
    ''' AgencySettings, so the change applies per table name, not just to this row.
    ''' </summary>
    Public Sub SaveFieldNamesAndRequired()
        For iIndex As Integer = 1 To miNumFields
            Dim oCheckBox As UltraCheckEditor = FindCheckbox(iIndex)
            If oCheckBox IsNot Nothing Then
                Dim oTextBox As GarnoDor.Controls.TextBox = FindTextbox(iIndex)
                If oTextBox IsNot Nothing Then
                    SetFieldName(iIndex, oTextBox.Text)
                    SetFieldRequired(iIndex, oCheckBox.Checked)
                End If
            End If
        Next
    End Sub

    Public Sub SaveFieldValues()
        For iIndex As Integer = 1 To miNumFields
            Dim oTextBox As GarnoDor.Controls.TextBox = FindTextbox(iIndex)
            ' A missing textbox or empty text stores Nothing in the column, so the field is
            ' cleared rather than left at its old value.
            If oTextBox Is Nothing OrElse M2Common.Util.Empty(oTextBox.Text) Then
                SetFieldValue(Of String)(iIndex, Nothing)
            Else
                SetFieldValue(Of String)(iIndex, oTextBox.Text)
            End If
        Next
    End Sub

    Private Function GetFieldName(iFieldIndex As Integer) As String
        Return Data.AgencySettings.CustomFieldName(moRow.Table.TableName, iFieldIndex)
    End Function

    Private Function GetFieldRequired(iFieldIndex As Integer) As Boolean
        Return Data.AgencySettings.CustomFieldRequired(moRow.Table.TableName, iFieldIndex)
    End Function

    Private Sub SetFieldName(iFieldIndex As Integer, sName As String)
        Data.AgencySettings.CustomFieldName(moRow.Table.TableName, iFieldIndex) = sName
    End Sub

    Private Sub SetFieldRequired(iFieldIndex As Integer, fRequired As Boolean)
        Data.AgencySettings.CustomFieldRequired(moRow.Table.TableName, iFieldIndex) = fRequired
    End Sub

    ''' <summary>
    ''' The column is read only when it exists. Any exception from the read or from the CType
    ''' conversion returns defaultVal instead.
    ''' </summary>
    Public Function GetFieldValue(Of T)(iFieldIndex As Integer, defaultVal As T) As T
        Try
            If moRow.Table Is Nothing OrElse moRow.Table.Columns.Contains(msFieldPrefix & iFieldIndex) Then
                Return CType(moRow(msFieldPrefix & iFieldIndex), T)
            End If
            Return defaultVal
        Catch ex As Exception
            Return defaultVal
        End Try
    End Function

    ''' <summary>
    ''' Any failure, such as a missing column or a rejected value, is swallowed, so the column
    ''' silently keeps its old value.
    ''' </summary>
    Private Sub SetFieldValue(Of T)(iFieldIndex As Integer, item As T)
        Try
            moRow(msFieldPrefix & iFieldIndex) = item
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' CType throws when the found control is another type, and the exception becomes Nothing. This
    ''' is how each caller decides to skip an index.
    ''' </summary>
    Private Function FindLabel(iFieldIndex As Integer) As GarnoDor.Controls.Label
        Try
            Return CType(FindControl(msLabelPrefix, iFieldIndex), GarnoDor.Controls.Label)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Private Function FindTextbox(iFieldIndex As Integer) As GarnoDor.Controls.TextBox
        Try
            Return CType(FindControl(msTextboxPrefix, iFieldIndex), GarnoDor.Controls.TextBox)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Private Function FindCheckbox(iFieldIndex As Integer) As UltraCheckEditor
        Try
            Return CType(FindControl(msCheckboxPrefix, iFieldIndex), UltraCheckEditor)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Private Function FindControl(sFieldPrefix As String, iFieldIndex As Integer) As Control
        Return FindControlIn(moForm, sFieldPrefix, iFieldIndex)
    End Function

    ''' <summary>
    ''' The search is depth-first and returns the first control whose whole name equals prefix &amp;
    ''' index. For example, index 1 does not match a control named prefix &amp; "12". A match on a
    ''' container is returned before its children are searched.
    ''' </summary>
    Private Function FindControlIn(oContainer As Control, sFieldPrefix As String, iFieldIndex As Integer) As Control
        For Each oControl As Control In oContainer.Controls
            If oControl.Name = sFieldPrefix & iFieldIndex Then
                Return oControl
            End If
            Dim oFound As Control = FindControlIn(oControl, sFieldPrefix, iFieldIndex)
            If oFound IsNot Nothing Then
                Return oFound
            End If
        Next
        Return Nothing
    End Function

End Class
