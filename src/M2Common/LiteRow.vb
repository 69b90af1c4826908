Option Compare Text

Imports System.Reflection
Imports System.ComponentModel

#Region "Row (M2LiteControls)"
''' <summary>
''' A row with a negative IDNumber counts as new and not yet saved. Derived classes supply the
''' ID, the change state and the acceptance of changes.
''' </summary>
<Serializable()> Public MustInherit Class LiteRow

#Region "Field Management"

    Private mfTrackChanges As Boolean
    Private msTableName As String = Nothing

    ''' <summary>
    ''' ID Number for this object
    ''' </summary>
    Public MustOverride ReadOnly Property IDNumber As Long
    ''' <summary>
    ''' String representation of the ID
    ''' </summary>
    Public MustOverride ReadOnly Property IDString As String
    ''' <summary>
    ''' Sets a new ID for this row
    ''' </summary>
    ''' <param name="oPool"></param>
    Public MustOverride Sub SetNewID(ByVal oPool As M2Common.DataPool)
    ''' <summary>
    ''' SSet to true if this object has been updated
    ''' </summary>
    Protected MustOverride ReadOnly Property HasChangesEX As Boolean
    ''' <summary>
    ''' Accepts all changes to this row
    ''' </summary>
    Public MustOverride Sub AcceptChanges()
    ''' <summary>
    ''' Flag to turn tracking of changes on / off
    ''' </summary>
    Public Property TrackChanges() As Boolean
        Get
            Return mfTrackChanges
        End Get
        Set(ByVal value As Boolean)
            mfTrackChanges = value
        End Set
    End Property
    ''' <summary>
    ''' Gets the type of an object by using the name, used to
    ''' dynamically create database objects
    ''' </summary>
    ''' <param name="sName">Name of the database object</param>
    ''' <returns>Type of the database object</returns>
    Public Shared Function GetTypeByName(ByVal sName As String) As Type
        ' Assume that all tables are within the M2Common.LiteModel namespace 
        Return Type.GetType("M2Common.LiteModel." & sName)
    End Function


    ''' <summary>
    ''' Set to true if this object should be queued for performing an Update
    ''' </summary>
    Public ReadOnly Property HasChanges As Boolean
        Get
            ' A negative ID marks an unsaved row, so it counts as changed whatever
            ' HasChangesEX says. Or evaluates both sides, so HasChangesEX is always read.
            Return IDNumber < 0 Or HasChangesEX
        End Get
    End Property
    ''' <summary>
    ''' Returns the state of this object
    ''' </summary>
    Public ReadOnly Property RowState() As M2Common.RowState
        Get
            ' Return the modification status
            If IDNumber < 0 Then
                ' This test must come before HasChanges, which is also true for every negative
                ' ID. Reversing the order would report new rows as Changed.
                Return M2Common.RowState.Added
            ElseIf HasChanges Then
                Return M2Common.RowState.Changed
            Else
                Return M2Common.RowState.Unchanged
            End If
        End Get
    End Property

    ''' <summary>
    ''' Determines if two objects are equal to one another.
    ''' They are equal if the ID numbers "AND" the ID strings are the same
    ''' </summary>
    ''' <param name="obj">Object to test</param>
    ''' <returns>True if the table name, id number AND id string are the same</returns>
    Public Overrides Function Equals(obj As Object) As Boolean
        Dim x As LiteRow = TryCast(obj, LiteRow)
        If x Is Nothing Then Return False
        Return EqualsRow(x)
    End Function
    Public Function EqualsRow(oRow As LiteRow) As Boolean
        ' With Option Compare Text, the string comparisons below ignore case, so table
        ' "Customer" with ID "a1" equals "CUSTOMER" with "A1".
        If oRow Is Nothing Then Return False
        ' First, make sure the table name is correct
        If Not TableName = oRow.TableName Then Return False
        ' Now, make sure that the ID numbers are the same
        If Not (IDNumber = oRow.IDNumber) Then Return False
        ' Make sure that the string ids are the same
        Return IDString = oRow.IDString

    End Function

#End Region

#Region "Field Access"
    ''' <summary>
    ''' Get a value by the field name
    ''' </summary>
    ''' <param name="sName">Name of the field (Case Sensitive)</param>
    ''' <returns>Value of the field</returns>
    Public Function GetFieldByName(ByVal sName As String) As Object
        ' Names are matched case-sensitively against public properties. For an unknown name
        ' GetProperty returns Nothing and this line throws.
        Return Me.GetType.GetProperty(sName).GetValue(Me, Nothing)
    End Function
    Public Function SetFieldByName(ByVal sName As String, ByVal oValue As Object) As Boolean
        Dim oField As PropertyInfo = Me.GetType.GetProperty(sName)

        ' Unlike GetFieldByName, an unknown name is reported as False.
        If oField Is Nothing Then Return False

        ' DBNull clears the field: a nullable property gets no value, and a non-nullable value
        ' type gets its default.
        If Convert.IsDBNull(oValue) Then
            oField.SetValue(Me, Nothing, Nothing)
        ElseIf oField.PropertyType Is GetType(Integer) Then
            ' CInt and CShort round halves to even (2.5 becomes 2, 3.5 becomes 4) and throw
            ' OverflowException when the value is out of range.
            oField.SetValue(Me, CInt(oValue), Nothing)
        ElseIf oField.PropertyType Is GetType(Short) Then
            oField.SetValue(Me, CShort(oValue), Nothing)
        ElseIf oField.PropertyType Is GetType(Boolean) Then
            oField.SetValue(Me, CBool(oValue), Nothing)
        ElseIf oField.PropertyType Is GetType(Date) Then
            ' The value goes through its text form and is parsed with the current culture.
            oField.SetValue(Me, Date.Parse(oValue.ToString()), Nothing)
        ElseIf oField.PropertyType Is GetType(Integer?) Then
            oField.SetValue(Me, CInt(oValue), Nothing)
        ElseIf oField.PropertyType Is GetType(Short?) Then
            oField.SetValue(Me, CShort(oValue), Nothing)
        ElseIf oField.PropertyType Is GetType(Boolean?) Then
            oField.SetValue(Me, CBool(oValue), Nothing)
        ElseIf oField.PropertyType Is GetType(Date?) Then
            oField.SetValue(Me, Date.Parse(oValue.ToString()), Nothing)
        Else
            ' Any other type is passed unchanged, so the value must already match the property
            ' type.
            oField.SetValue(Me, oValue, Nothing)
        End If

        ' True only means the property exists and was set.
        Return True
    End Function
#End Region

#Region "Metadata"

    ''' <summary>
    ''' Gets the name of the table that this row represents
    ''' </summary>
    Public ReadOnly Property TableName As String
        Get
            If msTableName Is Nothing Then
                ' Every "Row" in the class name is removed, so CustomerRow gives Customer. The
                ' result is cached for later reads.
                msTableName = Me.GetType().Name.Replace("Row", "")
            End If
            Return msTableName
        End Get
    End Property

#End Region

End Class
#End Region
