' Carries a merge field's name parts and modifiers with no place in any document, so a
' MergeFieldReplacer can be run against a field that has no text to edit.
Imports System.Text.RegularExpressions
Imports M2Common
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums

Public Class GenericMergeFieldInstance
    Implements IMergeFieldInstance


#Region "Member Data"   '//////////////////////////////////////////////////////////////////////////////////////////////////////

    Private mMod As String()
    Private mName As String()

#End Region
#Region "Construction"   '////////////////////////////////////////////////////////////////////////////////////////////////////

    Public Sub New(name As String(), mods As String())
        mName = name
        mMod = mods
    End Sub

#End Region
#Region "Properties"   '//////////////////////////////////////////////////////////////////////////////////////////////////////

    ''' <summary>
    ''' No regex match lies behind this instance, so Match is always Nothing.
    ''' </summary>
    Public ReadOnly Property Match As System.Text.RegularExpressions.Match Implements IMergeFieldInstance.Match
        Get
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property Modifiers As String() Implements IMergeFieldInstance.Modifiers
        Get
            Return mMod
        End Get
    End Property

    Public ReadOnly Property Name As String() Implements IMergeFieldInstance.Name
        Get
            Return mName
        End Get
    End Property

    ''' <summary>
    ''' Nothing is written anywhere; this always reports NoAction whatever replacement is supplied.
    ''' </summary>
    Public Function ReplaceText(replacement As MergeFieldReplacement) As Enums.MergeFieldReplaceResult Implements IMergeFieldInstance.ReplaceText
        Return Enums.MergeFieldReplaceResult.NoAction
    End Function
#End Region

End Class
