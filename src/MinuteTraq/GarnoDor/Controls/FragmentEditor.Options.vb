Namespace GarnoDor.Controls

    ' Rendering options the designers set on the fragment editors; the editor's own drawing does
    ' not read them.
    Partial Public Class FragmentEditor

        ''' <summary>Pixels the underline is moved down from the default position.</summary>
        <System.ComponentModel.DefaultValue(0)>
        Public Property UnderlineYOffset As Integer

        ''' <summary>Measure the text baseline exactly instead of from the font's ascent.</summary>
        <System.ComponentModel.DefaultValue(False)>
        Public Property UseAccurateBaselineOffsetMethod As Boolean

        ''' <summary>Read and write the text through the undo-aware path.</summary>
        <System.ComponentModel.DefaultValue(False)>
        Public Property UseUndoCompatibleTextAccess As Boolean

    End Class

End Namespace
