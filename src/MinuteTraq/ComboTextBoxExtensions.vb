''' <summary>
''' Calls on the GarnoDor combo that hand on to InfragisticsUtil.
''' </summary>
Public Module ComboTextBoxExtensions

    ''' <summary>
    ''' The combo's items from a dictionary keyed by text (the key is the value), naming only the
    ''' value type.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Sub DictionaryToValueList(Of TVal)(ByVal Combo As GarnoDor.Controls.ComboTextBox, values As Dictionary(Of String, TVal), displaySelector As Func(Of TVal, String))
        MTCUtil.InfragisticsUtil.DictionaryToValueList(Of String, TVal)(Combo, values, displaySelector)
    End Sub

End Module
