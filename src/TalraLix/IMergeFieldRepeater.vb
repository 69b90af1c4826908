Imports Aspose.Words

''' <summary>
''' ShouldResolveMergeField sees raw modifiers before extraction. ResolveMergeField receives the
''' extracted modifiers together with the node and the replacer.
''' </summary>
Friend Interface IMergeFieldRepeater
  ''' <summary>
  ''' Used to identify if the field enables repeater functionality.
  ''' </summary>
  ''' <param name="field">The source field that is being processed for repeating.</param>
  ''' <param name="modifiers">Because this occurs before the modifiers are actually extracted, they are passed here for additional analysis.</param>
  Function ShouldResolveMergeField(ByVal field As String, modifiers As List(Of String)) As Boolean

  ''' <summary>
  ''' Used to determine if a provided attribute is a valid repeater attribute.  This is used to validate that all attributes on a repeater tag are valid.
  ''' </summary>
  ''' <param name="attribut">The attribute that is being checked for validity.</param>
  Function IsRepeaterAttribute(ByVal attribut As String) As Boolean

  ''' <summary>
  ''' Retrieves a collection of fields that need their text replaced with repeater data.
  ''' </summary>
  Sub Resolve()

  ''' <summary>
  ''' The repeater data item that is currently being processed.
  ''' </summary>
  ReadOnly Property CurrentDataItem As IRepeaterItem

  ''' <summary>
  ''' Gets the field, its Aspose.Words node, its modifiers and the replacer, and returns the
  ''' resulting text.
  ''' </summary>
  Function ResolveMergeField(ByVal [field] As String, ByVal node As Node, ByVal modifiers As List(Of String), ByVal replacer As MergeFieldReplacer) As String

End Interface
