Imports Newtonsoft.Json

Public MustInherit Class APICompositeView(Of T As IDataRow)
  Implements IDataRow

  ''' <summary>
  ''' This is excluded from JSON. Derived views must set it before ID or TableType is read, or those
  ''' getters throw NullReferenceException.
  ''' </summary>
  <JsonIgnore()>
  Protected Property Record As T

  ' ID and TableType are just references to the underlying main record
  <JsonIgnore()>
  Public ReadOnly Property ID As Long Implements IDataRow.ID
    Get
      Return Record.ID
    End Get
  End Property

  <JsonIgnore()>
  Public ReadOnly Property TableType As M2Table Implements IDataRow.TableType
    Get
      Return Record.TableType
    End Get
  End Property

End Class
