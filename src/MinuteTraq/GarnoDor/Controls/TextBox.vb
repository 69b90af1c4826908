' A text box built on TextBoxBase that adds data-binding and validation helpers. Value maps empty
' text to DBNull and back. Each editing rule is held in a property that raises a matching change
' event when set. When the control validates with pending changes, HandleFormatting first trims
' and recases the text (upper, lower, or proper via FormatProper). OnValidate then checks minimum
' length, forbidden characters and an optional URL or email rule in that order, stopping at the
' first failure. Option Compare Text makes the Like patterns in the URL check case-insensitive.
Option Compare Text
Option Strict On
Option Explicit On

Imports System.ComponentModel

Imports M2Common

Namespace GarnoDor.Controls
    Public Class TextBox
        Inherits TextBoxBase

        Private Const TouchKeyPath As String = "C:\Program Files\Common Files\Microsoft Shared\ink\TabTip.exe"

        Private mfEmptyToNull As Boolean
        Private miMinLength As Integer
        Private msInvalidCharacters As String
        Private miValidator As Validators

        ' Turn off all "Proper Casing" logic, These really should only be changed by end users.
        Public Shared DisableProperCase As Boolean
        ' Turn off ALL CAPS check
        Public Shared DisableAllCapsFix As Boolean

        ''' <summary>
        ''' Defaults are assigned through the property setters, so each one raises its change event
        ''' during construction. Trimming and EmptyToNull start on; the length, character and format
        ''' checks start off.
        ''' </summary>
        Public Sub New()
            TrimWhiteSpace = True
            EmptyToNull = True
            MinLength = 0
            InvalidCharacters = String.Empty
            Validator = Validators.None
            Me.CharacterCasing = CharacterCasing.Normal
        End Sub

        <ComponentModel.Description("Convert Empty String to Null when using Value property."), _
        ComponentModel.Category("Behavior"), _
        ComponentModel.Bindable(True), _
        ComponentModel.DefaultValue(True)> _
        Public Property EmptyToNull() As Boolean
            Get
                Return mfEmptyToNull
            End Get
            Set(ByVal Value As Boolean)
                mfEmptyToNull = Value
                OnEmptyToNullChanged()
            End Set
        End Property

        Public Event EmptyToNullChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Protected Sub OnEmptyToNullChanged()
            RaiseEvent EmptyToNullChanged(Me, New System.EventArgs)
        End Sub

        <ComponentModel.Description("Minimum number of characters that must be present."), _
        ComponentModel.Category("Behavior"), _
        ComponentModel.Bindable(True), _
        ComponentModel.DefaultValue(0)> _
        Public Property MinLength() As Integer
            Get
                Return miMinLength
            End Get
            Set(ByVal Value As Integer)
                miMinLength = Value
                OnMinLengthChanged()
            End Set
        End Property

        Public Event MinLengthChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Protected Sub OnMinLengthChanged()
            RaiseEvent MinLengthChanged(Me, New System.EventArgs)
        End Sub

        <ComponentModel.Description("Actual Text value with Null Handling."), _
        ComponentModel.Category("Data"), _
        ComponentModel.Bindable(True), _
        ComponentModel.TypeConverter("System.ComponentModel.StringConverter")> _
        Public Overrides Property Value() As Object
            Get
                ' IsEmpty comes from the base class. With EmptyToNull off, an empty box returns
                ' its empty Text instead of DBNull.
                If mfEmptyToNull AndAlso IsEmpty Then
                    Return DBNull.Value
                Else
                    Return Text
                End If
            End Get
            Set(ByVal Value As Object)

                ' DBNull written here becomes empty text, which the getter turns back into DBNull
                ' while EmptyToNull is on. Bound null values therefore survive a round trip.
                If Value Is DBNull.Value Then Value = String.Empty
                Text = CStr(Value)
            End Set
        End Property
        <ComponentModel.Description("String of invalid characters that will cause this field to be invalid."), _
        ComponentModel.Category("Behavior"), _
        ComponentModel.Bindable(True), _
        ComponentModel.DefaultValue("")> _
        Public Property InvalidCharacters() As String
            Get
                Return msInvalidCharacters
            End Get
            Set(ByVal Value As String)
                msInvalidCharacters = Value
                OnInvalidCharactersChanged()
            End Set
        End Property

        Public Event InvalidCharactersChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Protected Sub OnInvalidCharactersChanged()
            RaiseEvent InvalidCharactersChanged(Me, New System.EventArgs)
        End Sub

        <ComponentModel.Description("Standard Validator to Check field before custom validators."), _
        ComponentModel.Category("Behavior"), _
        ComponentModel.Bindable(True), _
        ComponentModel.DefaultValue(GetType(Validators), "None")> _
        Public Property Validator() As Validators
            Get
                Return miValidator
            End Get
            Set(ByVal Value As Validators)
                miValidator = Value
                OnValidatorChanged()
            End Set
        End Property

        Public Event ValidatorChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Protected Sub OnValidatorChanged()
            RaiseEvent ValidatorChanged(Me, New System.EventArgs)
        End Sub

        ''' <summary>
        ''' Formatting runs before the base Validating handlers, so they see the trimmed and recased
        ''' text. It runs only when the base reports changes, so untouched values keep their loaded
        ''' form.
        ''' </summary>
        Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
            If Me.HasChanges Then
                Me.HandleFormatting(MyBase.Text)
            End If
            MyBase.OnValidating(e)
        End Sub

        Protected Overrides Sub OnValidate(ByVal e As FormValidationEventArgs)
            ' Length is checked only for non-empty text, so a blank field passes even with
            ' MinLength set. For example, MinLength 5 with text "abc" gives "Must be at least 5
            ' characters long."
            If miMinLength > 0 AndAlso Not IsEmpty Then
                If Me.Text.Length < miMinLength Then
                    e.SetError("Must be at least " & CStr(miMinLength) + " characters long.")
                    Return
                End If
            End If

            ' Every check returns right after SetError. Only the first failing rule is reported,
            ' and MyBase.OnValidate is reached only when all of them pass.
            If M2Common.Util.ContainsChars(Me.Text, msInvalidCharacters) Then
                e.SetError("This field can not contain any of the following characters: " & vbCrLf & msInvalidCharacters)
                Return
            End If

            ' Then perform any custom validation checks
            If Me.miValidator = Validators.URL Then
                If Not IsEmpty Then
                    If Not Me.Text Like "http://*" AndAlso Not Me.Text Like "mailto:*" Then
                        e.SetError("Must be a valid URL that starts with 'http://' or 'mailto:'.")
                        Return
                    End If
                End If
            ElseIf Me.miValidator = Validators.Email Then
                ' Empty text skips this rule as well. Deciding what counts as a valid address is
                ' left entirely to M2Common.Util.IsValidEmail.
                If Not IsEmpty Then
                    If Not M2Common.Util.IsValidEmail(Me.Text) Then
                        e.SetError("Must be a valid Email address 'email@domain.com' or 'Full Name<email@domain.com>'")
                        Exit Sub
                    End If
                End If
            End If
            MyBase.OnValidate(e)
        End Sub

        <ComponentModel.Description("Trim White Space when leaving the field or setting the Text."), _
        ComponentModel.Category("Behavior"), _
        ComponentModel.Bindable(True), _
        ComponentModel.DefaultValue(True)> _
        Public Property TrimWhiteSpace() As Boolean
            Get
                Return mfTrimWhiteSpace
            End Get
            Set(ByVal Value As Boolean)
                mfTrimWhiteSpace = Value

                OnTrimWhiteSpaceChanged()
            End Set
        End Property

        Public Event TrimWhiteSpaceChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Protected Sub OnTrimWhiteSpaceChanged()
            RaiseEvent TrimWhiteSpaceChanged(Me, New System.EventArgs)
        End Sub

        Private mfTrimWhiteSpace As Boolean

        Public Event CharacterCasingChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Protected Sub OnCharacterCasingChanged()
            RaiseEvent CharacterCasingChanged(Me, New System.EventArgs)
        End Sub

        <ComponentModel.Description("Indicates if all characters should be left alone or converted to Uppercase, Lowercase or Propercase."), _
        ComponentModel.Category("Behavior"), _
        ComponentModel.Bindable(True), _
        ComponentModel.DefaultValue(GetType(CharacterCasing), "Normal")> _
        Public Property CharacterCasing() As CharacterCasing
            Get
                Return miCharacterCasing
            End Get
            Set(ByVal Value As CharacterCasing)
                miCharacterCasing = Value
                OnCharacterCasingChanged()
            End Set
        End Property

        Private miCharacterCasing As CharacterCasing

        ''' <summary>
        ''' Trimming happens before casing. The result is always written back to MyBase.Text, even
        ''' when neither step applies. The two Shared switches are read here, so setting them
        ''' changes every TextBox in the process at once.
        ''' </summary>
        Private Sub HandleFormatting(ByVal str As String)
            If str Is Nothing Then Return

            ' seems like a lot of code to permform these two calls
            If mfTrimWhiteSpace OrElse (miCharacterCasing <> CharacterCasing.Normal) Then
                If mfTrimWhiteSpace Then str = str.Trim
                Select Case miCharacterCasing
                    Case CharacterCasing.Lower
                        str = str.ToLower
                    Case CharacterCasing.Upper
                        str = str.ToUpper
                    Case CharacterCasing.Proper
                        ' With DisableProperCase set, Proper casing leaves the text as typed,
                        ' apart from trimming.
                        If Not DisableProperCase Then
                            str = TextBox.FormatProper(str, Not DisableAllCapsFix)
                        End If
                End Select
            End If

            MyBase.Text = str
        End Sub

        ''' <summary>
        ''' Capitalizes the first letter at the start of the string and the first letter after each
        ''' USASCII character, leaving other letters as they are. It then lowercases a fixed list of
        ''' short words that have a space on each side. For example, "the lord of the rings" becomes
        ''' "The Lord Of The Rings" and then "The Lord of the Rings".
        ''' </summary>
        Public Shared Function FormatProper(ByVal str As String, Optional ByVal FixAllCaps As Boolean = True) As String
            Dim strProper As String = ""
            Dim chProper As Char

            ' Delimiters after which the next letter is capitalized. The doubled quote is a single
            ' quote character, and the apostrophe is not in the list, so "o'brien" becomes
            ' "O'brien".
            Dim USASCII As String = " ~`!@#$%^&*()_-+={[}]|:;\"",<.>/?"

            ' The case-sensitive compare gives zero when str has no lowercase letters, as in "ACME
            ' WIDGETS" or "123". With FixAllCaps that text is lowercased first, so "ACME WIDGETS"
            ' ends as "Acme Widgets"; without it, the text is returned untouched.
            If String.Compare(str, str.ToUpper, False) = 0 Then
                If FixAllCaps Then
                    str = str.ToLower
                Else
                    ' If we are not perfomring the All Caps Check then just exit of it is all in caps
                    Return str
                End If
            End If

            Dim fAllowCapture As Boolean = True
            For Each ch As Char In str
                chProper = ch

                ' this my ugliest hack. the class should track some internal formatting 
                ' in progress flags instead of formatting back into the text area
                If fAllowCapture And IsAlpha(ch) Then
                    chProper = Char.ToUpper(ch)
                    fAllowCapture = False
                End If

                strProper = strProper & chProper
                ' Checked after appending, so the delimiter itself is kept as is and only the
                ' following letter is affected.
                If USASCII.IndexOf(ch) >= 0 Then fAllowCapture = True
            Next

            ' Each match needs a space on both sides, so the first word of the text and a word at
            ' its very end keep their capital. String.Replace compares ordinally and is
            ' case-sensitive.
            strProper = strProper.Replace(" A ", " a ")
            strProper = strProper.Replace(" At ", " at ")
            strProper = strProper.Replace(" Of ", " of ")
            strProper = strProper.Replace(" Or ", " or ")
            strProper = strProper.Replace(" Is ", " is ")
            strProper = strProper.Replace(" It ", " it ")
            strProper = strProper.Replace(" In ", " in ")
            strProper = strProper.Replace(" An ", " an ")
            strProper = strProper.Replace(" To ", " to ")
            strProper = strProper.Replace(" By ", " by ")
            strProper = strProper.Replace(" Be ", " be ")
            strProper = strProper.Replace(" On ", " on ")
            strProper = strProper.Replace(" As ", " as ")
            strProper = strProper.Replace(" And ", " and ")
            strProper = strProper.Replace(" The ", " the ")
            strProper = strProper.Replace(" For ", " for ")
            strProper = strProper.Replace(" Was ", " was ")
            strProper = strProper.Replace(" Who ", " who ")
            strProper = strProper.Replace(" With ", " with ")
            strProper = strProper.Replace(" That ", " that ")
            strProper = strProper.Replace(" From ", " from ")
            strProper = strProper.Replace(" Into ", " into ")
            strProper = strProper.Replace(" Though ", " though ")
            strProper = strProper.Replace(" Through ", " through ")

            ' Do we even want this? 
            strProper = strProper.Replace("Po ", "PO ")

            ' Restores a suffix that the all-caps path mangles. "ACME, LLC" is lowercased,
            ' capitalized to "Acme, Llc", and corrected here to "Acme, LLC".
            strProper = strProper.Replace(", Llc", ", LLC")

            Return strProper
        End Function

        Private Shared Function IsAlphaNum(ByVal ch As Char) As Boolean
            Return IsAlpha(ch) Or IsNumeric(ch)
        End Function

        ''' <summary>
        ''' A range test over a to z and A to Z. The bounds are one-character strings, so these
        ''' comparisons follow the file's Option Compare Text setting.
        ''' </summary>
        Private Shared Function IsAlpha(ByVal ch As Char) As Boolean
            Return ((ch >= "a" And ch <= "z") Or (ch >= "A" And ch <= "Z"))
        End Function

    End Class

End Namespace
