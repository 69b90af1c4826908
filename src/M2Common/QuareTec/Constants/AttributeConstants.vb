' Regular-expression patterns for validating phone numbers, e-mail addresses, digit-only and
' letter-only text, name prefixes and agency names.
Imports M2Common
Namespace Global.M2Common.Constants
    Public Class AttributeConstants
        Public Const PhoneRegex As String = "^\([0-9]{3}\)\s[0-9]{3}-[0-9]{4}(\sx[0-9]{1,8})?$"
        Public Const EmailRegex As String = "\w+([-+.]\w+)*@\w+([-.]\w+)*\.\w{1}([-.]?\w+)+"
        Public Const NumbersOnlyRegEx As String = "^[0-9]+$"
        Public Const CharsOnlyRegEx As String = "^[a-zA-Z]+$"
        Public Const UserPrefixRegEx As String = "^Mr\.|Mrs\.|Ms\.|Mr|Mrs|Ms$"
        ''' <summary>
        ''' Matches one or more characters, none of them a semicolon.
        ''' </summary>
        Public Const AgencyNameRegEx As String = "^[^;;]+$"

#Region "Error Messages"
#End Region

    End Class
End Namespace
