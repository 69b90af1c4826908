' Turns agency-wide configuration into typed properties over a name-keyed store that a subclass
' implements through GetAgencySetting and SetAgencySetting. Each getter reads one key with a
' literal default and converts the returned object with CBool, CInt, CStr, CByte, CShort, CDate or
' Single.Parse. Most setters write the value unchanged, but some first encrypt it, merge it with
' the stored value, reformat it or lowercase it. The board properties instead look up a row in
' DS.Department, fetched through the constructor's delegate on each call, and fall back to the
' agency-level properties when no row or field is found. Option Compare Text makes every = and <>
' string comparison in this file case-insensitive, including the reflection lookup and the
' "True"/"False" checks.
Option Compare Text

''' <summary>
''' Each option maps to a key in the agency settings store, with a default returned when the key
''' is unset. Subclasses supply the storage, and board lookups use the DB from the constructor's
''' delegate. Most keys equal the property name, but some differ, such as PreviewInPDF and the
''' AccelaIntegration properties. Renaming a property keeps its stored data, while changing a
''' key string orphans existing values.
''' </summary>
Public MustInherit Class AgencySettingsHelperBase

''' <summary>
''' Holds the delegate passed to the constructor. DS invokes it on every call and never keeps the
''' result, so each board lookup sees whatever object the delegate returns at that moment. Nothing
''' here checks it for Nothing, so a missing delegate only fails when a board property is first
''' read.
''' </summary>
Private mfnGetCache As Func(Of DB)

''' <summary>
''' Every getter in this class passes its own default and relies on the subclass to return that
''' default when the key is unset. How a subclass stores values, converts them or caches them
''' decides what type of object comes back, which is why every getter converts the result again.
''' </summary>
Protected MustOverride Function GetAgencySetting(ByVal SettingName As String, Optional ByVal DefaultValue As Object = Nothing) As Object
''' <summary>
''' Receives the value as an Object: enum, Boolean, Date, Single or String, as each setter passes
''' it, and DBNull.Value from SetWebPortalCustomizeProperty. The matching getter must be able to
''' convert back whatever the subclass stores for that object.
''' </summary>
Protected MustOverride Sub SetAgencySetting(ByVal SettingName As String, ByVal Value As Object)

    ''' <summary>
    ''' Invokes the stored delegate on every call rather than caching the result. The Board*
    ''' properties call it once per read, so repeated reads pay whatever the delegate costs each
    ''' time.
    ''' </summary>
    Protected Function DS() As DB
        Return mfnGetCache()
    End Function

    ''' <summary>
    ''' Protected, so only subclasses can build an instance, and they must pass the delegate that DS
    ''' later invokes. Only the delegate is stored here; none of the settings are read at
    ''' construction.
    ''' </summary>
    Protected Sub New(ByVal fnGetCache As Func(Of DB))
        Me.mfnGetCache = fnGetCache
    End Sub

    ''' <summary>
    ''' Returns the setting value for the named property or null if not found.  
    ''' </summary>
    ''' <param name="sKey"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetAgencySettingWithReflection(ByVal sKey As String) As Object
        ' Looks only at public instance properties of the runtime type, so properties a subclass
        ' adds are found, while the private WebPortalMemberDetailSecurity and the constant are
        ' not.
        Dim property_infos = Me.GetType().GetProperties(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
        For Each p In property_infos
            ' Under Option Compare Text this match ignores case, so "agencyname" finds AgencyName.
            ' The loop returns on the first match, in whatever order GetProperties yields the
            ' properties.
            If p.Name = sKey Then
                ' Passes no index arguments. For properties that take parameters, such as
                ' BoardName, CustomFieldName or SignatureFontName, reflection requires index
                ' values, so asking for one of those by name throws instead of returning a value.
                Return p.GetValue(Me, Nothing)
            End If
        Next
        ' Reached only when no public property matched. A property that matched but whose value is
        ' Nothing also returns Nothing, so callers cannot tell those two cases apart from the
        ' result.
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes the raw string under any key, skipping the typed setters' conversions, encryption and
    ''' merging. The text must already be in a form the matching getter can convert; for a Boolean
    ''' key it must be something CBool accepts, such as "True".
    ''' </summary>
    Public Sub SetAgencySettingByName(ByVal sName As String, ByVal sValue As String)
        SetAgencySetting(sName, sValue)
    End Sub

    Public Property EmailDashboardLastRun() As Date
        Get
            ' The default is a fixed date literal, so on an unset store callers see that literal
            ' and not a value from any earlier run. The setter stores whatever Date it is given.
            Return CDate(GetAgencySetting("EmailDashboardLastRun", #1/2/0001#))
        End Get
        Set(ByVal value As Date)
            SetAgencySetting("EmailDashboardLastRun", value)
        End Set
    End Property

    Public Property EnableFastGeneration() As Boolean
        Get
            ' Every Boolean property in this class follows this shape: CBool over the stored
            ' object with a literal default. A stored string such as "True" or "False" converts,
            ' and so does a stored number, where zero gives False and any other value gives True.
            Return CBool(GetAgencySetting("EnableFastGeneration", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("EnableFastGeneration", value)
        End Set
    End Property

    Public Property DisableBetaEnhancements() As Boolean
        Get
            Return CBool(GetAgencySetting("DisableBetaEnhancements", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("DisableBetaEnhancements", value)
        End Set
    End Property

    Public Property RemoteAssistancePhone() As String
        Get
            ' Unset returns the literal phone text shown here; setting any string, including an
            ' empty one, replaces it for all later reads.
            Return CStr(GetAgencySetting("RemoteAssistancePhone", "(555) 555-0100"))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("RemoteAssistancePhone", value)
        End Set
    End Property

    'Activation
    Public Function GetRegisteredDBSerial(ByVal pwRegisteredDBSerial As String) As Long
        ' Reads the stored ciphertext, decrypts it with the caller's password, passes the result
        ' and 0 to Util.Ez, then converts to Long with CLng. The password must be the one used in
        ' SetRegisteredDBSerial, or decryption does not give back the stored digits.
        Return CLng(Util.Ez(Util.DecryptString(CStr(GetAgencySetting("RegisteredDBSerial", String.Empty)), _
         pwRegisteredDBSerial), 0))
    End Function
    ''' <summary>
    ''' Takes an Integer but the getter returns a Long. The number is turned into text with CStr and
    ''' then encrypted with the caller's password, so the store never holds the plain serial.
    ''' </summary>
    Public Sub SetRegisteredDBSerial(ByVal Value As Integer, ByVal pwRegisteredDBSerial As String)
        SetAgencySetting("RegisteredDBSerial", Util.EncryptString(CStr(Value), pwRegisteredDBSerial))
    End Sub

    'UG
    Public Function GetRegisteredLicenseCode(ByVal pwRegisteredLicenseCode As String) As String
        ' Unlike the serial and extended-usage getters, the decrypted text is returned directly,
        ' with no Util.Ez step and no numeric conversion.
        Return Util.DecryptString(CStr(GetAgencySetting("RegisteredLicenseCode", String.Empty)), _
         pwRegisteredLicenseCode)
    End Function
    Public Sub SetRegisteredLicenseCode(ByVal sCode As String, ByVal pwRegisteredLicenseCode As String)
        SetAgencySetting("RegisteredLicenseCode", _
         Util.EncryptString(sCode, pwRegisteredLicenseCode))
    End Sub

    'Boards+
    Public Function GetRegisteredExtendedUsage(ByVal pwRegisteredExtendedUsage As String) As String
        ' Same decrypt and Util.Ez steps as GetRegisteredDBSerial, but the result is turned back
        ' into a String with CStr instead of a Long.
        Return CStr(Util.Ez(Util.DecryptString(CStr(GetAgencySetting("RegisteredExtendedUsage", _
         String.Empty)), pwRegisteredExtendedUsage), 0))
    End Function
    Public Sub SetRegisteredExtendedUsage(ByVal sCode As String, ByVal pwRegisteredExtendedUsage As String)
        SetAgencySetting("RegisteredExtendedUsage", Util.EncryptString(sCode, pwRegisteredExtendedUsage))
    End Sub

    'Agenda-review
    Public Property AgendaRollCallExtraRows() As Integer
        Get
            ' Unset gives 3. Any stored value must convert with CInt; a non-numeric string throws
            ' an InvalidCastException here rather than falling back to the default.
            Return CInt(GetAgencySetting("AgendaRollCallExtraRows", 3))
        End Get
        Set(ByVal Value As Integer)
            SetAgencySetting("AgendaRollCallExtraRows", Value)
        End Set
    End Property
    'Agenda-include
    Public Property AgendaAllowUnapprovedResolutions() As Boolean
        Get
            Return CBool(GetAgencySetting("AgendaAllowUnapprovedResolutions", False))
        End Get
        Set(ByVal Value As Boolean)
            SetAgencySetting("AgendaAllowUnapprovedResolutions", Value)
        End Set
    End Property
    Public Property AgendaIncludableFileFormats() As String
        Get
            ' Unset returns this comma-and-space separated extension list. The setter stores
            ' exactly what it is given, so any splitting or trimming of entries happens wherever
            ' the list is used, not here.
            Return CStr(GetAgencySetting("AgendaIncludableFileFormats", _
             "txt, rtf, doc, docx, xls, xlsx, ppt, pptx, pub, pdf, jpg, jpeg, gif, bmp, tif, htm, html"))
        End Get
        Set(ByVal Value As String)
            SetAgencySetting("AgendaIncludableFileFormats", Value)
        End Set
    End Property

    Public Property AgendaAutoFillMinutesAcceptanceInclude() As MinutesAutoFillOption
        Get
            ' CType back to MinutesAutoFillOption works for a stored enum or a numeric value. A
            ' stored name string does not convert this way.
            Return CType(GetAgencySetting("AgendaAutoFillMinutesAcceptanceInclude", _
             MinutesAutoFillOption.Finalized), MinutesAutoFillOption)
        End Get
        Set(ByVal Value As MinutesAutoFillOption)
            SetAgencySetting("AgendaAutoFillMinutesAcceptanceInclude", Value)
        End Set
    End Property
    Public Property AgendaAutoFillMinutesAcceptanceSameMeetingType() As Boolean
        Get
            Return CBool(GetAgencySetting("AgendaAutoFillMinutesAcceptanceSameMeetingType", True))
        End Get
        Set(ByVal Value As Boolean)
            SetAgencySetting("AgendaAutoFillMinutesAcceptanceSameMeetingType", Value)
        End Set
    End Property

    'Agenda-templates
    Public Property AgendaTemplateCallToOrder() As Integer
        Get
            ' Unset gives -1, a value outside the positive IDs, so callers can test for it to mean
            ' that no template has been chosen.
            Return CInt(GetAgencySetting("AgendaTemplateCallToOrder", -1))
        End Get
        Set(ByVal Value As Integer)
            SetAgencySetting("AgendaTemplateCallToOrder", Value)
        End Set
    End Property

    Public Property AgendaStatusForBoardMemberViewing() As AgendaStatus
        Get
            ' CInt produces an Integer, which is widened back to AgendaStatus only because
            ' implicit conversions are allowed in this file. The other enum-typed getters that use
            ' CInt or CByte rely on the same thing.
            Return CInt(GetAgencySetting("AgendaStatusForBoardMemberViewing", AgendaStatus.Draft))
        End Get
        Set(ByVal value As AgendaStatus)
            SetAgencySetting("AgendaStatusForBoardMemberViewing", value)
        End Set
    End Property

    Public Property AgendaStatusForInternalUserViewing() As AgendaStatus
        Get
            Return CInt(GetAgencySetting("AgendaStatusForInternalUserViewing", AgendaStatus.Draft))
        End Get
        Set(ByVal value As AgendaStatus)
            SetAgencySetting("AgendaStatusForInternalUserViewing", value)
        End Set
    End Property

    ''' <summary>
    ''' The stored key has no leading underscore, so lookups through GetAgencySettingWithReflection
    ''' must use the property name "_DisableProperCasingGlobal", while direct store access uses
    ''' "DisableProperCasingGlobal".
    ''' </summary>
    Public Property _DisableProperCasingGlobal() As Boolean
        Get
            Return CBool(GetAgencySetting("DisableProperCasingGlobal", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("DisableProperCasingGlobal", value)
        End Set
    End Property

    Public Property DisableBetaEmailEnhancements() As Boolean
        Get
            Return CBool(GetAgencySetting("DisableBetaEmailEnhancements", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("DisableBetaEmailEnhancements", value)
        End Set
    End Property

    Public Property EmailDashboardEnabled() As Boolean
        Get
            Return CBool(GetAgencySetting("EmailDashboardEnabled", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("EmailDashboardEnabled", value)
        End Set
    End Property

    ReadOnly Property DatabaseVersion() As Version
        Get
            ' Read-only here; nothing in this class writes the key. Unset yields "0.0", which
            ' parses to a Version with major and minor both zero. A stored string that Version
            ' cannot parse throws from this getter.
            Return New Version(CStr(GetAgencySetting("DatabaseVersion", "0.0")))
        End Get
    End Property

    ''' <summary>
    '''  Specified by the pilot agencies can use to get their system to a milestone like 
    ''' back scanning.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ApplicationLiveDate() As DateTime
        Get
            Return CDate(GetAgencySetting("ApplicationLiveDate", #1/1/2001#))
        End Get
        Set(ByVal value As DateTime)
            SetAgencySetting("ApplicationLiveDate", value)
        End Set
    End Property

    Public Property AgendaLockFinalized() As Boolean
        Get
            Return CBool(GetAgencySetting("AgendaLockFinalized", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("AgendaLockFinalized", value)
        End Set
    End Property

    Public Property DefaultAttachmentIncludeOption() As AttachmentIncludeOptionX
        Get
            ' CByte assumes the stored value fits in a byte; the result is then widened back into
            ' AttachmentIncludeOptionX. Other enum getters that use CByte, such as
            ' DefaultAttachmentVisibility, WorkflowDefaultRejectTo and MediaTranscodeMode, work
            ' the same way.
            Return CByte(GetAgencySetting("DefaultAttachmentIncludeOption", AttachmentIncludeOptionX.Include))
        End Get
        Set(ByVal value As AttachmentIncludeOptionX)
            SetAgencySetting("DefaultAttachmentIncludeOption", value)
        End Set
    End Property

    Public Property AttachmentIncludeInternalInFullPacket() As Boolean
        Get
            Return CBool(GetAgencySetting("AttachmentIncludeInternalInFullPacket", True))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("AttachmentIncludeInternalInFullPacket", value)
        End Set
    End Property

    Public Property DefaultAttachmentVisibility() As AttachmentVisibilityX
        Get
            Return CByte(GetAgencySetting("DefaultAttachmentVisibility", AttachmentVisibilityX.Public))
        End Get
        Set(ByVal value As AttachmentVisibilityX)
            SetAgencySetting("DefaultAttachmentVisibility", value)
        End Set
    End Property

    Public Property AttachmentWatermarkStatusList() As String
        Get
            ' The value is a CRLF-separated list. With the default there are three lines: a brace
            ' placeholder and two literal status names. Placeholders are left unreplaced here.
            Return CStr(GetAgencySetting("AttachmentWatermarkStatusList", "{VoteResult}" & vbCrLf & "Approved" & vbCrLf & "Held"))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("AttachmentWatermarkStatusList", value)
        End Set
    End Property
    Public Property AttachmentWatermarkDetailLine1List() As String
        Get
            Return CStr(GetAgencySetting("AttachmentWatermarkDetailLine1List", "{MeetingDate}" & vbCrLf & "{VoteResult}"))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("AttachmentWatermarkDetailLine1List", value)
        End Set
    End Property
    Public Property AttachmentWatermarkDetailLine2List() As String
        Get
            ' Unset gives an empty list, unlike DetailLine1, which has two default lines.
            Return CStr(GetAgencySetting("AttachmentWatermarkDetailLine2List", ""))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("AttachmentWatermarkDetailLine2List", value)
        End Set
    End Property
    Public Property AttachmentWatermarkAlignment() As String
        Get
            Return CStr(GetAgencySetting("AttachmentWatermarkAlignment", "Top Left"))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("AttachmentWatermarkAlignment", value)
        End Set
    End Property
    Public Property AttachmentWatermarkXPosition() As Single
        Get
            ' Single.Parse reads the object as text using the current culture, so a value stored
            ' as "0.5" parses only where the decimal separator is a period. The same holds for the
            ' other Single.Parse getters below.
            Return Single.Parse(GetAgencySetting("AttachmentWatermarkXPosition", 0.5))
        End Get
        Set(ByVal value As Single)
            SetAgencySetting("AttachmentWatermarkXPosition", value)
        End Set
    End Property
    Public Property AttachmentWatermarkYPosition() As Single
        Get
            Return Single.Parse(GetAgencySetting("AttachmentWatermarkYPosition", 0.5))
        End Get
        Set(ByVal value As Single)
            SetAgencySetting("AttachmentWatermarkYPosition", value)
        End Set
    End Property
    Public Property AttachmentWatermarkFontSize() As Single
        Get
            Return Single.Parse(GetAgencySetting("AttachmentWatermarkFontSize", 18.0))
        End Get
        Set(ByVal value As Single)
            SetAgencySetting("AttachmentWatermarkFontSize", value)
        End Set
    End Property

    Public Property AttachmentWatermarkColor() As System.Drawing.Color
        Get
            ' Colors are stored as strings: the setter writes the output of Util.ColorToHexString
            ' and the getter reads it back with Util.ColorFromString. Storing a Color object
            ' directly through SetAgencySettingByName skips that format.
            Return Util.ColorFromString(GetAgencySetting("AttachmentWatermarkColor", "#008000"))
        End Get
        Set(ByVal value As System.Drawing.Color)
            ' Converting to text before the write keeps the store free of Color objects, so the
            ' getter always receives the same kind of string the default literal has.
            SetAgencySetting("AttachmentWatermarkColor", Util.ColorToHexString(value))
        End Set
    End Property
    Public Property AttachmentWatermarkRotation() As Integer
        Get
            Return CInt(GetAgencySetting("AttachmentWatermarkRotation", 0))
        End Get
        Set(ByVal value As Integer)
            SetAgencySetting("AttachmentWatermarkRotation", value)
        End Set
    End Property

    Public Property AttachmentWatermarkShowAbove() As Boolean
        Get
            Return CBool(GetAgencySetting("AttachmentWatermarkShowAbove", True))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("AttachmentWatermarkShowAbove", value)
        End Set
    End Property

    Public Property AutoUpdateMinimumVersionOverride() As Version
        Get
            ' The default is Nothing rather than a string, so an unset key and a cleared one both
            ' reach the Util.Empty test below.
            Dim sValue As String = GetAgencySetting("AutoUpdateMinimumVersionOverride", Nothing)
            If Util.Empty(sValue) Then Return Nothing
            ' New Version throws on text it cannot parse, so a malformed stored value fails the
            ' read instead of being ignored.
            Return New Version(sValue)
        End Get
        Set(ByVal value As Version)
            ' Clearing writes String.Empty rather than removing the key. A non-Nothing value is
            ' written with ToString(4), which throws an ArgumentException for a Version built with
            ' fewer than four parts, such as New Version(7, 0); callers must pass a full Version
            ' like New Version(7, 0, 0, 0).
            If value Is Nothing Then
                SetAgencySetting("AutoUpdateMinimumVersionOverride", String.Empty)
            Else
                'Only allow strings like 7.0.0.0
                SetAgencySetting("AutoUpdateMinimumVersionOverride", value.ToString(4))
            End If
        End Set
    End Property

    Public ReadOnly Property AutoUpdateRunAsUserNameEncrypted() As String
        Get
            ' Returns the stored text as is; nothing here decrypts it. The key differs from the
            ' property name, which ends in "Encrypted", so the reflection lookup and the store use
            ' different names.
            Return GetAgencySetting("AutoUpdateRunAsUserName", "")
        End Get
    End Property
    ''' <summary>
    ''' Stores the given string unchanged. Any encryption has to be done by the caller before this
    ''' call, since the getter hands back exactly what was written.
    ''' </summary>
    Public Sub SetAutoUpdateRunasUsername(ByVal sValue As String)
        SetAgencySetting("AutoUpdateRunAsUserName", sValue)
    End Sub

    Public ReadOnly Property AutoUpdateRunAsPasswordEncrypted() As String
        Get
            Return GetAgencySetting("AutoUpdateRunAsPassword", "")
        End Get
    End Property
    Public Sub SetAutoUpdateRunasPassword(ByVal sValue As String)
        SetAgencySetting("AutoUpdateRunAsPassword", sValue)
    End Sub

    Public Property AutoUpdateEnabled() As Boolean
        Get
            Return CBool(GetAgencySetting("AutoUpdateEnabled", True))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("AutoUpdateEnabled", value)
        End Set
    End Property

    Public Property AgencyName() As String
        Get
            ' Several board properties fall back to this value when DS.Department has no row for
            ' the requested ID.
            Return CStr(GetAgencySetting("AgencyName", String.Empty))
        End Get
        Set(ByVal Value As String)
            SetAgencySetting("AgencyName", Value)
        End Set
    End Property

    Public Property AgencyAddress1() As String
        Get
            Return CStr(GetAgencySetting("AgencyAddress1", String.Empty))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("AgencyAddress1", value)
        End Set
    End Property
    Public Property AgencyAddress2() As String
        Get
            Return CStr(GetAgencySetting("AgencyAddress2", String.Empty))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("AgencyAddress2", value)
        End Set
    End Property
    Public Property AgencyAddressCity() As String
        Get
            Return CStr(GetAgencySetting("AgencyAddressCity", String.Empty))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("AgencyAddressCity", value)
        End Set
    End Property
    Public Property AgencyAddressState() As String
        Get
            Return CStr(GetAgencySetting("AgencyAddressState", String.Empty))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("AgencyAddressState", value)
        End Set
    End Property
    Public Property AgencyAddressPostal() As String
        Get
            Return CStr(GetAgencySetting("AgencyAddressPostal", String.Empty))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("AgencyAddressPostal", value)
        End Set
    End Property
    Public Property AgencyPhone() As String
        Get
            Return CStr(GetAgencySetting("AgencyPhone", String.Empty))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("AgencyPhone", value)
        End Set
    End Property
    Public Property AgencyWebsite() As String
        Get
            Return CStr(GetAgencySetting("AgencyWebsite", String.Empty))
        End Get
        Set(ByVal Value As String)
            SetAgencySetting("AgencyWebsite", Value)
        End Set
    End Property

    Public Property UserAccountDefaultEmailPattern() As String
        Get
            ' Stored as free text with an empty default. Nothing in this class expands or checks
            ' the pattern.
            Return CStr(GetAgencySetting("UserAccountDefaultEmailPattern", String.Empty))
        End Get
        Set(ByVal Value As String)
            SetAgencySetting("UserAccountDefaultEmailPattern", Value)
        End Set
    End Property

    Public Property UserAccountDefaultLoginPattern() As String
        Get
            Return CStr(GetAgencySetting("UserAccountDefaultLoginPattern", String.Empty))
        End Get
        Set(ByVal Value As String)
            SetAgencySetting("UserAccountDefaultLoginPattern", Value)
        End Set
    End Property

    Public Property AgencyMessage() As String
        Get
            Return CStr(GetAgencySetting("AgencyMessage", String.Empty))
        End Get
        Set(ByVal Value As String)
            SetAgencySetting("AgencyMessage", Value)
        End Set
    End Property
    Public Property AgencyInstructions() As String
        Get
            Return CStr(GetAgencySetting("AgencyInstructions", String.Empty))
        End Get
        Set(ByVal Value As String)
            SetAgencySetting("AgencyInstructions", Value)
        End Set
    End Property

    Public Property OperatingYearMonth() As Integer
        Get
            'Default is 1 (January) 
            Return CInt(GetAgencySetting("OperatingYearMonth", 1))
        End Get
        Set(ByVal Value As Integer)
            SetAgencySetting("OperatingYearMonth", Value)
        End Set
    End Property

    Public Property ShowMeetingGroupMessageOnBoardsPlus() As Boolean
        Get
            Return CBool(GetAgencySetting("ShowMeetingGroupMessageOnBoardsPlus", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("ShowMeetingGroupMessageOnBoardsPlus", value)
        End Set
    End Property

    Public Property SecurityDisableAfterDays() As Integer
        Get
            ' Unset gives 0. The same zero default is used by SecurityPasswordExpiration and
            ' SecurityRememberedPasswords.
            Return CInt(GetAgencySetting("SecurityDisableAfterDays", 0))
        End Get
        Set(ByVal Value As Integer)
            SetAgencySetting("SecurityDisableAfterDays", Value)
        End Set
    End Property
    Public Property SecurityMinPasswordLength() As Integer
        Get
            ' Unset gives 5. Like the other integer settings, nothing here checks that a stored
            ' value is positive or within any range.
            Return CInt(GetAgencySetting("SecurityMinPasswordLength", 5))
        End Get
        Set(ByVal Value As Integer)
            SetAgencySetting("SecurityMinPasswordLength", Value)
        End Set
    End Property
    Public Property SecurityPasswordExpiration() As Integer
        Get
            Return CInt(GetAgencySetting("SecurityPasswordExpiration", 0))
        End Get
        Set(ByVal Value As Integer)
            'nothing in database; assume no expiration
            SetAgencySetting("SecurityPasswordExpiration", Value)
        End Set
    End Property
    Public Property SecurityPasswordExpireNotification() As Integer
        Get
            Return CInt(GetAgencySetting("SecurityPasswordExpireNotification", 14))
        End Get
        Set(ByVal Value As Integer)
            SetAgencySetting("SecurityPasswordExpireNotification", Value)
        End Set
    End Property
    Public Property SecurityFailedLoginAttemptLimit() As Integer
        Get
            Return CInt(GetAgencySetting("SecurityFailedLoginAttemptLimit", 10))
        End Get
        Set(ByVal Value As Integer)
            SetAgencySetting("SecurityFailedLoginAttemptLimit", Value)
        End Set
    End Property
    Public Property SecurityPasswordStrength() As PasswordStrength
        Get
            ' Unset gives PasswordStrength.None, passed through CInt and widened back to the enum.
            Return CInt(GetAgencySetting("SecurityPasswordStrength", PasswordStrength.None))
        End Get
        Set(ByVal value As PasswordStrength)
            SetAgencySetting("SecurityPasswordStrength", value)
        End Set
    End Property

    Public Property SecurityRememberedPasswords() As Integer
        Get
            Return CInt(GetAgencySetting("SecurityRememberedPasswords", 0))
        End Get
        Set(ByVal Value As Integer)
            SetAgencySetting("SecurityRememberedPasswords", Value)
        End Set
    End Property

    Public Property PDFCompressionLevel() As Short
        Get
            ' Visual Basic identifiers ignore case, so getAgencySetting calls the same
            ' MustOverride GetAgencySetting as every other getter. Unset gives 7, converted with
            ' CShort.
            Return CShort(getAgencySetting("PDFCompressionLevel", 7))
        End Get
        Set(ByVal value As Short)
            SetAgencySetting("PDFCompressionLevel", value)
        End Set
    End Property

    Public Property AgendaMaintainAttachmentOrder() As Boolean
        Get
            Return CBool(GetAgencySetting("AgendaMaintainAttachmentOrder", False))
        End Get
        Set(ByVal Value As Boolean)
            SetAgencySetting("AgendaMaintainAttachmentOrder", Value)
        End Set
    End Property

    Public Property DefaultSearchLimit() As Integer
        Get
            Return CInt(GetAgencySetting("DefaultSearchLimit", 100))
        End Get
        Set(ByVal value As Integer)
            SetAgencySetting("DefaultSearchLimit", value)
        End Set
    End Property

    Public Property DefaultFontName() As String
        Get
            Return CStr(GetAgencySetting("DefaultFontName", "Verdana"))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("DefaultFontName", value)
        End Set
    End Property
    Public Property DefaultFontSize() As Single
        Get
            ' The default is the Integer 10, which Single.Parse reads as text, so unset returns
            ' 10.0.
            Return Single.Parse(GetAgencySetting("DefaultFontSize", 10))
        End Get
        Set(ByVal value As Single)
            SetAgencySetting("DefaultFontSize", value)
        End Set
    End Property

    ''' <summary>
    ''' Default font for Docs, not to Bo confused with DefaultFontName.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SignatureFontName(Optional ByVal sDefault As String = "Arial") As String
        Get
            ' Unset stores nothing and the default here is an empty string, so a missing value
            ' falls through to the caller's sDefault. The parameter only affects reads; the setter
            ' ignores it.
            Dim sFontName As String = CStr(GetAgencySetting("SignatureFontName", ""))
            ' Uses Util.Empty rather than a direct comparison, so a stored value that Util.Empty
            ' rejects is also replaced by sDefault. With no argument the fallback is "Arial".
            If Util.Empty(sFontName) Then sFontName = sDefault
            Return sFontName
        End Get
        Set(ByVal value As String)
            SetAgencySetting("SignatureFontName", value)
        End Set
    End Property
    Public Property SignatureFontSize() As Single
        Get
            Return Single.Parse(GetAgencySetting("SignatureFontSize", 28))
        End Get
        Set(ByVal value As Single)
            SetAgencySetting("SignatureFontSize", value)
        End Set
    End Property

    Public Property DefaultMargins() As Single
        Get
            Return Single.Parse(GetAgencySetting("DefaultMargins", 1.0))
        End Get
        Set(ByVal value As Single)
            SetAgencySetting("DefaultMargins", value)
        End Set
    End Property
    Public Property DefaultLineSpacing() As Single
        Get
            'Return a negative number for Auto
            Return Single.Parse(GetAgencySetting("DefaultLineSpacing", -1))
        End Get
        Set(ByVal value As Single)
            SetAgencySetting("DefaultLineSpacing", value)
        End Set
    End Property
    Public Property DefaultParagraphSpacingBefore() As Integer
        Get
            'Return a negative number for Auto
            Return CInt(GetAgencySetting("DefaultParagraphSpacingBefore", -1))
        End Get
        Set(ByVal value As Integer)
            SetAgencySetting("DefaultParagraphSpacingBefore", value)
        End Set
    End Property
    Public Property DefaultParagraphSpacingAfter() As Integer
        Get
            'Return a negative number for Auto
            Return CInt(GetAgencySetting("DefaultParagraphSpacingAfter", -1))
        End Get
        Set(ByVal value As Integer)
            SetAgencySetting("DefaultParagraphSpacingAfter", value)
        End Set
    End Property

    Public ReadOnly Property UseGlobalMargins() As Boolean
        Get
            ' Derived only from DisableGlobalMarginsForDocuments and stored under no key of its
            ' own; unset gives True, because that setting defaults to False.
            Return Not Me.DisableGlobalMarginsForDocuments
        End Get
    End Property
    Public Property DisableGlobalMarginsForDocuments() As Boolean
        Get
            Return CBool(GetAgencySetting("DisableGlobalMarginsForDocuments", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("DisableGlobalMarginsForDocuments", value)
        End Set
    End Property

    Public Property ClerkEmail() As String
        Get
            ' Unset returns the literal placeholder address. The setter does not check the format
            ' of the address it stores.
            Return CStr(GetAgencySetting("ClerkEmail", "NoReply@clerk.example"))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("ClerkEmail", value)
        End Set
    End Property
    Public Property ClerkSecurityPassword() As String
        Get
            ' Stored and returned as plain text with no encryption step, unlike the BidTraq and
            ' integration credentials further down.
            Return CStr(GetAgencySetting("ClerkSecurityPassword", ""))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("ClerkSecurityPassword", value)
        End Set
    End Property

    Public Property CommunicationsEnabledOnlyForClerks() As Boolean
        Get
            Return CBool(GetAgencySetting("CommunicationsEnabledOnlyForClerks", True))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("CommunicationsEnabledOnlyForClerks", value)
        End Set
    End Property
    Public Property EBLastConnectedServers() As String
        Get
            Return CStr(GetAgencySetting("EBLastConnectedServers", String.Empty))
        End Get
        Set(ByVal value As String)
            ' An empty value leaves the stored list untouched, so the list can never be cleared
            ' through this setter. Otherwise the new value goes first and older entries follow,
            ' most recent first.
            If Not Util.Empty(value) Then 'leave at least one server
                ' A local limit on the total length of the joined list. Each older entry is added
                ' only while the list, plus that entry and its comma, stays within this many
                ' characters.
                Dim iMaxServersCharSetting As Integer = 7500
                Dim sCurrent As String = CStr(GetAgencySetting("EBLastConnectedServers", String.Empty))
                Dim sNew As String = value.Trim()
                ' Walks the previously stored list in order. For example, with stored "b,a,c" and
                ' new value "a", the result is "a,b,c": b is added, a is skipped as already
                ' present, and c is added.
                For Each s In sCurrent.Split(","c)
                    If Not Util.Empty(s) Then
                        ' The length test uses the entry before it is trimmed, while the append
                        ' below uses the trimmed entry. An entry that does not fit is skipped, but
                        ' later shorter entries may still be added.
                        If (sNew.Length() + s.Length() + 1) <= iMaxServersCharSetting Then
                            ' String.Contains is an ordinal substring test on the whole joined
                            ' list, not a match per entry, and Option Compare Text does not affect
                            ' it. For example, when the list already holds "srv10", an entry
                            ' "srv1" is treated as present.
                            If Not sNew.Contains(s.Trim()) Then
                                sNew = sNew & "," & s.Trim()
                            End If
                        End If
                    End If
                Next
                ' One write with the merged result. Reads then return the merged list, not the
                ' exact value passed in.
                SetAgencySetting("EBLastConnectedServers", sNew)
            End If
        End Set
    End Property

    Public Property FootSwitchLeftFooted() As Boolean
        Get
            Return CBool(GetAgencySetting("FootSwitchLeftFooted", False))
        End Get
        Set(ByVal Value As Boolean)
            SetAgencySetting("FootSwitchLeftFooted", Value)
        End Set
    End Property

    Public Property ResolutionSimpleMode() As Boolean
        Get
            Return CBool(GetAgencySetting("ResolutionSimpleMode", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("ResolutionSimpleMode", value)
        End Set
    End Property

    Public Property ResolutionDefaultFileFormat() As String
        Get
            Return CStr(GetAgencySetting("ResolutionDefaultFileFormat", "rtf"))
        End Get
        Set(ByVal Value As String)
            SetAgencySetting("ResolutionDefaultFileFormat", Value)
        End Set
    End Property
    Public Property ResolutionOnlyControllingBoardCanUpdateThroughVoteResult() As Boolean
        Get
            ' The stored key drops the "ThroughVoteResult" suffix of the property name, so direct
            ' store access and the reflection lookup use different names.
            Return CBool(GetAgencySetting("ResolutionOnlyControllingBoardCanUpdate", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("ResolutionOnlyControllingBoardCanUpdate", value)
        End Set
    End Property
    Public Property ResolutionOnlyControllingBoardCanUpdateToScheduled() As Boolean
        Get
            Return CBool(GetAgencySetting("ResolutionOnlyControllingBoardCanUpdateToScheduled", True))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("ResolutionOnlyControllingBoardCanUpdateToScheduled", value)
        End Set
    End Property
    Public Property ResolutionRequirePlacement() As Boolean
        Get
            Return CBool(GetAgencySetting("ResolutionRequirePlacement", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("ResolutionRequirePlacement", value)
        End Set
    End Property

    Public Property PreviewInPDF() As Boolean
        Get
            ' Stored under "ResolutionPreviewInPDF", not under the property name.
            Return CBool(GetAgencySetting("ResolutionPreviewInPDF", False))
        End Get
        Set(ByVal Value As Boolean)
            SetAgencySetting("ResolutionPreviewInPDF", Value)
        End Set
    End Property
    Public Property ResolutionHideIDFromPublic() As Boolean
        Get
            Return CBool(GetAgencySetting("ResolutionHideIDFromPublic", False))
        End Get
        Set(ByVal Value As Boolean)
            SetAgencySetting("ResolutionHideIDFromPublic", Value)
        End Set
    End Property
    Public Property ResolutionsLockedWhenScheduled() As Boolean
        Get
            Return CBool(GetAgencySetting("ResolutionsLockedWhenScheduled", True))
        End Get
        Set(ByVal Value As Boolean)
            SetAgencySetting("ResolutionsLockedWhenScheduled", Value)
        End Set
    End Property
    Public Property ResolutionAllowAnyBoardToPublish() As Boolean
        Get
            Return CBool(GetAgencySetting("ResolutionAllowAnyBoardToPublish", True))
        End Get
        Set(ByVal Value As Boolean)
            SetAgencySetting("ResolutionAllowAnyBoardToPublish", Value)
        End Set
    End Property
    Public Property ResolutionHideDiscussion() As Boolean
        Get
            Return CBool(GetAgencySetting("ResolutionHideDiscussion", True))
        End Get
        Set(ByVal Value As Boolean)
            SetAgencySetting("ResolutionHideDiscussion", Value)
        End Set
    End Property
    Public Property ResolutionHideBlankTemplates() As Boolean
        Get
            Return CBool(GetAgencySetting("ResolutionHideBlankTemplates", False))
        End Get
        Set(ByVal Value As Boolean)
            SetAgencySetting("ResolutionHideBlankTemplates", Value)
        End Set
    End Property

    Public Property ResolutionLimitFunctionToSingleSelection() As Boolean
        Get
            Return CBool(GetAgencySetting("ResolutionLimitFunctionToSingleSelection", False))
        End Get
        Set(ByVal Value As Boolean)
            SetAgencySetting("ResolutionLimitFunctionToSingleSelection", Value)
        End Set
    End Property
    Public Property ResolutionDisableAutoLocking() As Boolean
        Get
            Return CBool(GetAgencySetting("ResolutionDisableAutoLocking", False))
        End Get
        Set(ByVal Value As Boolean)
            SetAgencySetting("ResolutionDisableAutoLocking", Value)
        End Set
    End Property
    Public Property ResolutionsEditUntilMinutesFinalized() As Boolean
        Get
            Return CBool(GetAgencySetting("ResolutionsEditUntilMinutesFinalized", True))
        End Get
        Set(ByVal Value As Boolean)
            SetAgencySetting("ResolutionsEditUntilMinutesFinalized", Value)
        End Set
    End Property
    Public Property ResolutionsAllowClerksToEditDraftDocs() As Boolean
        Get
            Return CBool(GetAgencySetting("ResolutionsAllowClerksToEditDraftDocs", False))
        End Get
        Set(ByVal Value As Boolean)
            SetAgencySetting("ResolutionsAllowClerksToEditDraftDocs", Value)
        End Set
    End Property

    Public Property ResolutionsAllowClerksInRoutingToEdit() As ClerkInRoutingEditPermissions
        Get
            ' Accepts two stored forms: the older Boolean text and the newer numeric enum. Unset
            ' reads as the string "False". Calling ToString on the result assumes the subclass
            ' never returns Nothing.
            Dim sCheck As String = GetAgencySetting("ResolutionsAllowClerksInRoutingToEdit", "False").ToString
            ' Option Compare Text makes this test ignore case, so "false" and "FALSE" also give
            ' CanNotEdit, and the same goes for "True" in the next branch.
            If sCheck = "False" Then
                Return ClerkInRoutingEditPermissions.CanNotEdit
            ElseIf sCheck = "True" Then
                Return ClerkInRoutingEditPermissions.CanAlwaysEdit
            Else
                ' Anything that is not Boolean text is read a second time and converted with CInt.
                ' For example, a stored 2 fails both text tests and comes back as the enum member
                ' whose value is 2. Non-numeric text throws here.
                Return CInt(GetAgencySetting("ResolutionsAllowClerksInRoutingToEdit", ClerkInRoutingEditPermissions.CanNotEdit))
            End If
        End Get
        Set(ByVal value As ClerkInRoutingEditPermissions)
            SetAgencySetting("ResolutionsAllowClerksInRoutingToEdit", value)
        End Set
    End Property

    Public Property RevisionPurgeDays() As Short
        Get
            ' Unset gives -1, the same default as StickyNotePurgeDays. The values are converted
            ' with CShort, so a stored number outside the Short range throws.
            Return CShort(GetAgencySetting("RevisionPurgeDays", -1))
        End Get
        Set(ByVal Value As Short)
            SetAgencySetting("RevisionPurgeDays", Value)
        End Set
    End Property
    Public Property StickyNotePurgeDays() As Short
        Get
            Return CShort(GetAgencySetting("StickyNotePurgeDays", -1))
        End Get
        Set(ByVal Value As Short)
            SetAgencySetting("StickyNotePurgeDays", Value)
        End Set
    End Property

    'Let the Meeting archive after a number of days from Accept (default is not included)
    Public Property MeetingCloseAfterAcceptedDays() As Integer
        Get
            Return CInt(GetAgencySetting("MeetingCloseAfterAcceptedDays", -1))
        End Get
        Set(ByVal value As Integer)
            SetAgencySetting("MeetingCloseAfterAcceptedDays", value)
        End Set
    End Property
    'Let the Meeting archive after a number of days from Finalized (default is not included)
    Public Property MeetingCloseAfterFinalizedDays() As Integer
        Get
            Return CInt(GetAgencySetting("MeetingCloseAfterFinalizedDays", -1))
        End Get
        Set(ByVal value As Integer)
            SetAgencySetting("MeetingCloseAfterFinalizedDays", value)
        End Set
    End Property

    Public Property WorkItemDescriptions() As String
        Get
            ' Returned as a CRLF-separated list with five default entries. The setter stores
            ' whatever list text it is given.
            Return CStr(GetAgencySetting("WorkItemDescriptions", "Review" & vbCrLf & "Action" & vbCrLf & "Presentation" & vbCrLf & "Recommendation" & vbCrLf & "Discussion"))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("WorkItemDescriptions", value)
        End Set
    End Property

    'This is applicable just for pending approvals. 
    Public Property WorkflowShowRejectedItemsInPendingApprovals() As Boolean
        Get
            Return CBool(GetAgencySetting("WorkflowShowRejectedItemsInPendingApprovals", True))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WorkflowShowRejectedItemsInPendingApprovals", value)
        End Set
    End Property

    Public Property WorkflowUseHierarchy() As Boolean
        Get
            Return CBool(GetAgencySetting("WorkflowUseHierarchy", True))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WorkflowUseHierarchy", value)
        End Set
    End Property
    Public Property WorkflowEnforceDueDate() As Boolean
        Get
            Return CBool(GetAgencySetting("WorkflowEnforceDueDate", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WorkflowEnforceDueDate", value)
        End Set
    End Property

    Public Property WorkflowDefaultRejectTo() As DefaultRejectTo
        Get
            ' Unset gives DefaultRejectTo.Submitter, converted with CByte and widened back to the
            ' enum.
            Return CByte(GetAgencySetting("WorkflowDefaultRejectTo", DefaultRejectTo.Submitter))
        End Get
        Set(ByVal value As DefaultRejectTo)
            SetAgencySetting("WorkflowDefaultRejectTo", value)
        End Set
    End Property

    Public Property WorkflowEnableTrackChangesOnSubmit() As Boolean
        Get
            Return CBool(GetAgencySetting("WorkflowEnableTrackChangesOnSubmit", True))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WorkflowEnableTrackChangesOnSubmit", value)
        End Set
    End Property
    Public Property WorkflowEmailMethod() As EmailNotificationMethod
        Get
            Return CByte(GetAgencySetting("WorkflowEmailMethod", _
             EmailNotificationMethod.ExternalClient))
        End Get
        Set(ByVal value As EmailNotificationMethod)
            SetAgencySetting("WorkflowEmailMethod", value)
        End Set
    End Property
    Public Property WorkflowAllowDeleteInDraft() As Boolean
        Get
            Return CBool(GetAgencySetting("WorkflowAllowDeleteInDraft", True))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WorkflowAllowDeleteInDraft", value)
        End Set
    End Property

    Public Property WorkflowLimitEditingToCurrentStage() As Boolean
        Get
            Return CBool(GetAgencySetting("WorkflowLimitEditingToCurrentStage", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WorkflowLimitEditingToCurrentStage", value)
        End Set
    End Property

    Public Property WorkflowEnforceOrder() As Boolean
        Get
            Return CBool(GetAgencySetting("WorkflowEnforceOrder", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WorkflowEnforceOrder", value)
        End Set
    End Property

    '--- Web properties
    Private Property WebPortalMemberDetailSecurity() As WebPortalVisibility
        Get
            ' Private, so it can only be changed through the public
            ' WebPortalVoteHistoryVisibility, which reads and writes the same key.
            Return CInt(GetAgencySetting("WebPortalMemberDetailSecurity", WebPortalVisibility.Public))
        End Get
        Set(ByVal value As WebPortalVisibility)
            SetAgencySetting("WebPortalMemberDetailSecurity", value)
        End Set
    End Property

    Readonly Property WebPortalMemberDetailsAllowed() As Boolean
        Get
            ' Reads the setting again for each comparison rather than keeping it in a local, so
            ' there are up to two store reads per call.
            If Me.WebPortalMemberDetailSecurity = WebPortalVisibility.Public Then Return True
            ' And does not short-circuit, so Main.Master.CurrentUser is read whenever the Public
            ' test fails, even when the visibility is not Internal. Any other visibility value
            ' returns False.
            If Me.WebPortalMemberDetailSecurity = WebPortalVisibility.Internal And _
             Main.Master.CurrentUser.UserTypeID = UserType.Clerk Then Return True
            Return False
        End Get
    End Property

    Public Property WebPortalMeetingGroupPortrait() As WebPortalMeetingGroupPortraitType
        Get
            Return CInt(GetAgencySetting("WebPortalMeetingGroupPortrait", WebPortalMeetingGroupPortraitType.MeetingOrganizer))
        End Get
        Set(ByVal value As WebPortalMeetingGroupPortraitType)
            SetAgencySetting("WebPortalMeetingGroupPortrait", value)
        End Set
    End Property

    Public Property WebUploadRecipients() As String
        Get
            Return CStr(GetAgencySetting("WebUploadRecipients", String.Empty))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("WebUploadRecipients", value)
        End Set
    End Property
    Public Property WebPortalTheme() As String
        Get
            Return CStr(GetAgencySetting("WebPortalTheme", "Blue"))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("WebPortalTheme", value)
        End Set
    End Property
    Public Property WebPortalHideFullPackets() As Boolean
        Get
            Return CBool(GetAgencySetting("WebPortalHideFullPackets", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WebPortalHideFullPackets", value)
        End Set
    End Property
    Public Property WebPortalHideAttachments() As Boolean
        Get
            Return CBool(GetAgencySetting("WebPortalHideAttachments", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WebPortalHideAttachments", value)
        End Set
    End Property
    Public Property WebPortalHideRegistration() As Boolean
        Get
            Return CBool(GetAgencySetting("WebPortalHideRegistration", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WebPortalHideRegistration", value)
        End Set
    End Property
    Public Property WebPortalHideOtherAgencies() As Boolean
        Get
            Return CBool(GetAgencySetting("WebPortalHideOtherAgencies", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WebPortalHideOtherAgencies", value)
        End Set
    End Property
    Public Property WebPortalSupportLink() As String
        Get
            Return CStr(GetAgencySetting("WebPortalSupportLink", "mailto:support@vendor.example"))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("WebPortalSupportLink", value)
        End Set
    End Property
    Public Property WebPortalPreventSavePasswords() As Boolean
        Get
            Return CBool(GetAgencySetting("WebPortalPreventSavePasswords", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WebPortalPreventSavePasswords", value)
        End Set
    End Property
    Public Property WebPortalTermsLink() As String
        Get
            Return CStr(GetAgencySetting("WebPortalTermsLink", String.Empty))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("WebPortalTermsLink", value)
        End Set
    End Property

    Public Property WebPortalMeetingOutlineShowComments() As Boolean
        Get
            Return CBool(GetAgencySetting("WebPortalMeetingOutlineShowComments", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WebPortalMeetingOutlineShowComments", value)
        End Set
    End Property
    Public Property WebPortalMeetingOutlineShowDiscussion() As Boolean
        Get
            Return CBool(GetAgencySetting("WebPortalMeetingOutlineShowDiscussion", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WebPortalMeetingOutlineShowDiscussion", value)
        End Set
    End Property
    Public Property WebPortalMeetingOutlineShowDocComments() As Boolean
        Get
            Return CBool(GetAgencySetting("WebPortalMeetingOutlineShowDocComments", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WebPortalMeetingOutlineShowDocComments", value)
        End Set
    End Property
    Public Property WebPortalMeetingOutlineShowBody() As Boolean
        Get
            Return CBool(GetAgencySetting("WebPortalMeetingOutlineShowBody", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WebPortalMeetingOutlineShowBody", value)
        End Set
    End Property
    Public Property WebPortalMeetingOutlineShowDocID() As Boolean
        Get
            Return CBool(GetAgencySetting("WebPortalMeetingOutlineShowDocID", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WebPortalMeetingOutlineShowDocID", value)
        End Set
    End Property
    Public Property WebPortalMeetingOutlineShowVoteResult() As Boolean
        Get
            Return CBool(GetAgencySetting("WebPortalMeetingOutlineShowVoteResult", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WebPortalMeetingOutlineShowVoteResult", value)
        End Set
    End Property

    Public Property WebPortalPoweredByText() As String
        Get
            Return CStr(GetAgencySetting("WebPortalPoweredByText", String.Empty))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("WebPortalPoweredByText", value)
        End Set
    End Property
    Public Property WebPortalVoteHistoryVisibility() As WebPortalVisibility
        Get
            ' Reads and writes the key "WebPortalMemberDetailSecurity", the same one as the
            ' private member-detail property, so setting vote-history visibility also changes what
            ' WebPortalMemberDetailsAllowed returns.
            Return CInt(GetAgencySetting("WebPortalMemberDetailSecurity", _
             WebPortalVisibility.Public))
        End Get
        Set(ByVal value As WebPortalVisibility)
            SetAgencySetting("WebPortalMemberDetailSecurity", value)
        End Set
    End Property
    Public Property WebPortalBoardMemberDetailPage() As WebPortalBoardMemberDetailPage
        Get
            Return CInt(GetAgencySetting("WebPortalBoardMemberDetailPage", M2Common.WebPortalBoardMemberDetailPage.Enabled))
        End Get
        Set(ByVal value As WebPortalBoardMemberDetailPage)
            SetAgencySetting("WebPortalBoardMemberDetailPage", value)
        End Set
    End Property
    Public Property WebPortalMembersBio() As WebPortalVisibility
        Get
            ' The default is the current WebPortalVoteHistoryVisibility, which is read on every
            ' call. Until this key is written, bio visibility follows the shared member-detail
            ' key; WebPortalMembersVote and WebPortalMembersAttendancePercentage work the same
            ' way.
            Return CInt(GetAgencySetting("WebPortalMembersBio", WebPortalVoteHistoryVisibility))
        End Get
        Set(ByVal value As WebPortalVisibility)
            SetAgencySetting("WebPortalMembersBio", value)

        End Set
    End Property

    Public Property WebPortalMembersVote() As WebPortalVisibility
        Get
            Return CInt(GetAgencySetting("WebPortalMembersVote", WebPortalVoteHistoryVisibility))
        End Get
        Set(ByVal value As WebPortalVisibility)
            SetAgencySetting("WebPortalMembersVote", value)
        End Set
    End Property

    Public Property WebPortalMembersAttendancePercentage() As WebPortalVisibility
        Get
            Return CInt(GetAgencySetting("WebPortalMembersAttendancePercentage", WebPortalVoteHistoryVisibility))
        End Get
        Set(ByVal value As WebPortalVisibility)
            SetAgencySetting("WebPortalMembersAttendancePercentage", value)
        End Set
    End Property

    Public Property WebPortalEnablePublicComments() As WebPortalDiscussionVisibility
        Get
            Try
                Dim b As Boolean
                ' Handles the older Boolean form first: stored "True" gives Public and "False"
                ' gives Off. Boolean.TryParse already ignores case, so ToLower does not change the
                ' outcome. Unset passes DBNull.Value, whose CStr conversion can throw.
                If Boolean.TryParse(CStr(GetAgencySetting("WebPortalEnablePublicComments", DBNull.Value)).ToLower, b) Then
                    If b = True Then
                        Return WebPortalDiscussionVisibility.Public
                    Else
                        Return WebPortalDiscussionVisibility.Off
                    End If
                End If
            Catch ex As Exception
            End Try
            ' Reached when the stored text is not Boolean, or when the check above threw, since
            ' the empty Catch swallows any exception. A numeric value converts with CInt; unset
            ' gives Public.
            Return CInt(GetAgencySetting("WebPortalEnablePublicComments", WebPortalDiscussionVisibility.Public))
        End Get
        Set(ByVal value As WebPortalDiscussionVisibility)
            SetAgencySetting("WebPortalEnablePublicComments", value)
        End Set
    End Property

    Public Property WebPortalPublicCommentsNotification() As WebPortalPublicCommentsNotificationType
        Get
            Return CInt(GetAgencySetting("WebPortalPublicCommentsNotification", WebPortalPublicCommentsNotificationType.Clerks))
        End Get
        Set(ByVal value As WebPortalPublicCommentsNotificationType)
            SetAgencySetting("WebPortalPublicCommentsNotification", value)
        End Set
    End Property

    Public Property WebPortalEnableSpeakerSignup() As Boolean
        Get
            Return CBool(GetAgencySetting("WebPortalEnableSpeakerSignup", True))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WebPortalEnableSpeakerSignup", value)
        End Set
    End Property

    Public Property WebPortalSpeakerSignupCommentRequired() As Boolean
        Get
            Return CBool(GetAgencySetting("WebPortalSpeakerSignupCommentRequired", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WebPortalSpeakerSignupCommentRequired", value)
        End Set
    End Property
    Public Property DefaultSpeakerSignupCommentRequired() As Boolean
        Get
            Return CBool(GetAgencySetting("DefaultSpeakerSignupCommentRequired", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("DefaultSpeakerSignupCommentRequired", value)
        End Set
    End Property


    Public Property WebPortalSpeakerSignupDue() As Integer
        Get
            Return CInt(GetAgencySetting("WebPortalSpeakerSignupDue", 15))
        End Get
        Set(ByVal value As Integer)
            SetAgencySetting("WebPortalSpeakerSignupDue", value)
        End Set
    End Property

    Public Property WebPortalSpeakerSignupShowSpeakerPosition() As Boolean
        Get
            Return CBool(GetAgencySetting("WebPortalSpeakerSignupShowSpeakerPosition", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WebPortalSpeakerSignupShowSpeakerPosition", value)
        End Set
    End Property

    Public Property WebPortalSpeakerSignupShowSpeakerComments() As Boolean
        Get
            Return CBool(GetAgencySetting("WebPortalSpeakerSignupShowSpeakerComments", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WebPortalSpeakerSignupShowSpeakerComments", value)
        End Set
    End Property
    Public Property SpeakerSignupAutoFillDefault() As Byte
        Get
            'Default is to Sort By Date
            Return CByte(GetAgencySetting("SpeakerSignupAutoFillDefault", 10))
        End Get
        Set(ByVal value As Byte)
            SetAgencySetting("SpeakerSignupAutoFillDefault", value)
        End Set
    End Property

    Public Property WebPortalExcludedAttachmentFormatCSV() As String
        Get
            Return CStr(GetAgencySetting("WebPortalExcludedAttachmentFormatCSV", _
             "doc,docx,xls,xlsx,ppt"))
        End Get
        Set(ByVal value As String)
            ' Lowercased before it is stored; the getter returns the text as stored, without
            ' lowercasing it. A Nothing value throws on ToLower before anything is written.
            SetAgencySetting("WebPortalExcludedAttachmentFormatCSV", value.ToLower)
        End Set
    End Property

    Public Property WebportalResolutionBodyVisible() As WebPortalVisibility
        Get
            Dim bResult As Boolean
            ' When unset, the default enum is read back as its number, which Boolean.TryParse
            ' rejects, so the read falls through to the second lookup. Stored "True" gives Public
            ' and stored "False" gives Hidden.
            If Boolean.TryParse(CStr(GetAgencySetting("WebportalResolutionBodyVisible", WebPortalVisibility.Hidden)), bResult) Then
                If bResult Then Return WebPortalVisibility.Public
                Return WebPortalVisibility.Hidden
            End If
            ' The second lookup's default is Public, so an unset key ends as Public even though
            ' the first read's default was Hidden.
            Return CInt(GetAgencySetting("WebportalResolutionBodyVisible", WebPortalVisibility.Public))
        End Get
        Set(ByVal value As WebPortalVisibility)
            SetAgencySetting("WebportalResolutionBodyVisible", value)
        End Set
    End Property

    Public Property WebPortalResolutionCommentsVisible() As WebPortalVisibility
        Get
            Dim bResult As Boolean
            ' Unlike resolution body visibility, a legacy "True" maps to Internal here, not
            ' Public.
            If Boolean.TryParse(CStr(GetAgencySetting("WebPortalResolutionCommentsVisible", WebPortalVisibility.Hidden)), bResult) Then
                If bResult Then Return WebPortalVisibility.Internal
                Return WebPortalVisibility.Hidden
            End If
            ' Unset ends as Hidden here, because both reads use Hidden as their default;
            ' WebPortalResolutionDiscussionVisible behaves the same way.
            Return CInt(GetAgencySetting("WebPortalResolutionCommentsVisible", WebPortalVisibility.Hidden))
        End Get
        Set(ByVal value As WebPortalVisibility)
            SetAgencySetting("WebPortalResolutionCommentsVisible", value)
        End Set
    End Property

    Public Property WebPortalResolutionDiscussionVisible() As WebPortalVisibility
        Get
            Dim bResult As Boolean
            ' Same two-step read as the comments property: "True" gives Internal, "False" gives
            ' Hidden, numbers convert with CInt, and unset gives Hidden.
            If Boolean.TryParse(CStr(GetAgencySetting("WebPortalResolutionDiscussionVisible", WebPortalVisibility.Hidden)), bResult) Then
                If bResult Then Return WebPortalVisibility.Internal
                Return WebPortalVisibility.Hidden
            End If
            Return CInt(GetAgencySetting("WebPortalResolutionDiscussionVisible", WebPortalVisibility.Hidden))
        End Get
        Set(ByVal value As WebPortalVisibility)
            SetAgencySetting("WebPortalResolutionDiscussionVisible", value)
        End Set
    End Property

    Public Property WebPortalResolutionMinutesItemCommentsVisible() As WebPortalLegiFileMinutesItemCommentsVisibility
        Get
            Return CInt(GetAgencySetting("WebPortalResolutionMinutesItemCommentsVisible", WebPortalLegiFileMinutesItemCommentsVisibility.Any))
        End Get
        Set(ByVal value As WebPortalLegiFileMinutesItemCommentsVisibility)
            SetAgencySetting("WebPortalResolutionMinutesItemCommentsVisible", value)
        End Set
    End Property

    Public Property WebportalResolutionBodySort() As Integer
        Get
            Return CInt(GetAgencySetting("WebportalResolutionBodySort", 3))
        End Get
        Set(ByVal value As Integer)
            SetAgencySetting("WebportalResolutionBodySort", value)
        End Set
    End Property
    Public Property WebPortalResolutionCommentsSort() As Integer
        Get
            Return CInt(GetAgencySetting("WebPortalResolutionCommentsSort", 2))
        End Get
        Set(ByVal value As Integer)
            SetAgencySetting("WebPortalResolutionCommentsSort", value)
        End Set
    End Property
    Public Property WebPortalResolutionDiscussionSort() As Integer
        Get
            Return CInt(GetAgencySetting("WebPortalResolutionDiscussionSort", 1))
        End Get
        Set(ByVal value As Integer)
            SetAgencySetting("WebPortalResolutionDiscussionSort", value)
        End Set
    End Property

    Public Property WebPortalGoogleAnalyticsAccount() As String
        Get
            Return CStr(GetAgencySetting("WebPortalGoogleAnalyticsAccount", String.Empty))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("WebPortalGoogleAnalyticsAccount", value)
        End Set
    End Property
    Public Property WebPortalGoogleWebMasterToolsContent() As String
        Get
            Return CStr(GetAgencySetting("WebPortalGoogleWebMasterToolsContent", String.Empty))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("WebPortalGoogleWebMasterToolsContent", value)
        End Set
    End Property
    Public Property WebPortalBingWebMasterToolsContent() As String
        Get
            Return CStr(GetAgencySetting("WebPortalBingWebMasterToolsContent", String.Empty))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("WebPortalBingWebMasterToolsContent", value)
        End Set
    End Property
    Public Property WebPortalIncludeRobotsNoIndex() As Boolean
        Get
            Return CBool(GetAgencySetting("WebPortalIncludeRobotsNoIndex", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WebPortalIncludeRobotsNoIndex", value)
        End Set
    End Property

    Public Property WebPortalWebcastInstructions() As String
        Get
            Return CStr(GetAgencySetting("WebPortalWebcastInstructions", String.Empty))
        End Get
        Set(ByVal Value As String)
            SetAgencySetting("WebPortalWebcastInstructions", Value)
        End Set
    End Property

    Public Property WorkflowEmailPrefix() As String
        Get
            Return CStr(GetAgencySetting("WorkflowEmailPrefix", String.Empty))
        End Get
        Set(ByVal Value As String)
            SetAgencySetting("WorkflowEmailPrefix", Value)
        End Set
    End Property

    ''' <summary>
    ''' The key is kept in a private constant so the getter and setter cannot drift apart.
    ''' </summary>
    Private Const LastWebPortalThemeName As String = "LastWebPortalTheme"
    Public Property LastWebPortalTheme() As String
        Get
            Return CStr(GetAgencySetting(LastWebPortalThemeName, String.Empty))
        End Get
        Set(ByVal value As String)
            SetAgencySetting(LastWebPortalThemeName, value)
        End Set
    End Property

    Public Sub SetWebPortalCustomizeProperty(ByVal sPropertyName As String, sValue As String)
        ' Strips any run of single and double quote characters from both ends before storing, so
        ' "'Blue'" is stored as Blue. Inner quotes are kept.
        sValue = sValue.Trim(Chr(39), Chr(34))
        ' String.Equals is an ordinal, case-sensitive test that Option Compare Text does not
        ' affect, so only the exact text NULL, quoted or not, writes DBNull.Value. The text "null"
        ' is stored as written.
        If sValue.Equals("NULL") Then
            SetAgencySetting("WebPortalCustomize_" & sPropertyName, DBNull.Value)
        Else
            SetAgencySetting("WebPortalCustomize_" & sPropertyName, sValue)
        End If
    End Sub
    Public Function GetWebPortalCustomizeProperty(ByVal sPropertyName As String, sDefault As String) As String
        ' Reads the same "WebPortalCustomize_" prefixed key the setter writes, with the caller's
        ' default. CStr of a stored DBNull.Value can throw rather than return the default.
        Return CStr(GetAgencySetting("WebPortalCustomize_" & sPropertyName, sDefault))
    End Function

    Public Property GenerateInDocx() As Boolean
        Get
            Return CBool(GetAgencySetting("GenerateInDocx", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("GenerateInDocx", value)
        End Set
    End Property
    Public Property WebPortalDisableSilverlightPlayer() As Boolean
        Get
            Return CBool(GetAgencySetting("WebPortalDisableSilverlightPlayer", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("WebPortalDisableSilverlightPlayer", value)
        End Set
    End Property
    Public Property MediaTranscodeMode() As TranscodeMode
        Get
            Return CByte(GetAgencySetting("MediaTranscodeMode", TranscodeMode.Off))
        End Get
        Set(ByVal value As TranscodeMode)
            SetAgencySetting("MediaTranscodeMode", value)
        End Set
    End Property

    Public Property MediaEnableDownload() As Boolean
        Get
            Return CBool(GetAgencySetting("MediaEnableDownload", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("MediaEnableDownload", value)
        End Set
    End Property

    Public Property MediaEnableAutoPointSync() As Boolean
        Get
            Return CBool(GetAgencySetting("MediaEnableAutoPointSync", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("MediaEnableAutoPointSync", value)
        End Set
    End Property

    Public Property EnableJWPlayer() As Boolean
        Get
            Return CBool(GetAgencySetting("EnableJWPlayer", True))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("EnableJWPlayer", value)
        End Set
    End Property

    Public Property EnableLiveMeetingLevels() As Boolean
        Get
            Return CBool(GetAgencySetting("EnableLiveMeetingLevels", True))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("EnableLiveMeetingLevels", value)
        End Set
    End Property

    Public Property EnableLiveMeetingDVR() As Boolean
        Get
            Return CBool(GetAgencySetting("EnableLiveMeetingDVR", True))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("EnableLiveMeetingDVR", value)
        End Set
    End Property

    Public Property Enable24x7Levels() As Boolean
        Get
            Return CBool(GetAgencySetting("Enable24x7Levels", True))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("Enable24x7Levels", value)
        End Set
    End Property

    Public Property Enable24x7DVR() As Boolean
        Get
            Return CBool(GetAgencySetting("Enable24x7DVR", True))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("Enable24x7DVR", value)
        End Set
    End Property

    Public Property EnableG3AutoUpdates() As Boolean
        Get
            Return CBool(GetAgencySetting("EnableG3AutoUpdates", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("EnableG3AutoUpdates", value)
        End Set
    End Property

    Public Property MediaEncoderDefaultPreset() As Integer
        Get
            ' No explicit conversion: the returned object is converted to Integer implicitly, so a
            ' non-numeric stored value throws here just as it would with CInt.
            Return GetAgencySetting("MediaEncoderDefaultPreset", 10)
        End Get
        Set(ByVal value As Integer)
            SetAgencySetting("MediaEncoderDefaultPreset", value)
        End Set
    End Property

    Public Property MinutesStatusForBoardMemberViewing() As MinutesStatus
        Get
            Return CInt(GetAgencySetting("MinutesStatusForBoardMemberViewing", MinutesStatus.Draft))
        End Get
        Set(ByVal value As MinutesStatus)
            SetAgencySetting("MinutesStatusForBoardMemberViewing", value)
        End Set
    End Property
    Public Property MinutesStatusForInternalUserViewing() As MinutesStatus
        Get
            Return CInt(GetAgencySetting("MinutesStatusForInternalUserViewing", MinutesStatus.Draft))
        End Get
        Set(ByVal value As MinutesStatus)
            SetAgencySetting("MinutesStatusForInternalUserViewing", value)
        End Set
    End Property
    Public Property MinutesLockFinalized() As Boolean
        Get
            Return CBool(GetAgencySetting("MinutesLockFinalized", False))
        End Get
        Set(ByVal Value As Boolean)
            SetAgencySetting("MinutesLockFinalized", Value)
        End Set
    End Property

    Public Property MinutesErrorOnMissingPublicHearing() As Boolean
        Get
            Return CBool(GetAgencySetting("MinutesErrorOnMissingPublicHearing", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("MinutesErrorOnMissingPublicHearing", value)
        End Set
    End Property
    Public Property MinutesErrorOnMissingLegalNotice() As Boolean
        Get
            Return CBool(GetAgencySetting("MinutesErrorOnMissingLegalNotice", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("MinutesErrorOnMissingLegalNotice", value)
        End Set
    End Property
    Public Property MinutesErrorOnMissingResolutionNumber() As String
        Get
            ' The property is a String but the default is the Boolean True, so unset reads as the
            ' text "True". Whatever text the setter stores is returned unchanged.
            Return CStr(GetAgencySetting("MinutesErrorOnMissingResolutionNumber", True))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("MinutesErrorOnMissingResolutionNumber", value)
        End Set
    End Property
    Public Property MinutesArchiveIndexTemplate() As Integer
        Get
            Return CInt(GetAgencySetting("MinutesArchiveIndexTemplate", DefaultTemplates.MinutesIndex))
        End Get
        Set(ByVal value As Integer)
            SetAgencySetting("MinutesArchiveIndexTemplate", value)
        End Set
    End Property
    Public Property MinutesAllowDuplicateItems() As Boolean
        Get
            Return CBool(GetAgencySetting("MinutesAllowDuplicateItems", True))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("MinutesAllowDuplicateItems", value)
        End Set
    End Property
    Public Property MinutesAcceptanceInclude() As MinutesAcceptanceInclude
        Get
            ' Qualified with M2Common because the property has the same name as its enum type.
            ' Unset gives None, converted with CByte.
            Return CByte(GetAgencySetting("MinutesAcceptanceInclude", M2Common.MinutesAcceptanceInclude.None))
        End Get
        Set(ByVal value As MinutesAcceptanceInclude)
            SetAgencySetting("MinutesAcceptanceInclude", value)
        End Set
    End Property
    Public Property MinutesExtraBackupFolder() As String
        Get
            Return CStr(GetAgencySetting("MinutesExtraBackupFolder", ""))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("MinutesExtraBackupFolder", value)
        End Set
    End Property
    Public Property MinutesUnanimousVote() As UnanimousVoteOption
        Get
            Return CByte(GetAgencySetting("MinutesUnanimousVote", UnanimousVoteOption.AllPresent))
        End Get
        Set(ByVal value As UnanimousVoteOption)
            SetAgencySetting("MinutesUnanimousVote", value)
        End Set
    End Property
    Public Property AutoFillCommentsFromAgenda() As Boolean
        Get
            Return CBool(GetAgencySetting("AutoFillCommentsFromAgenda", True))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("AutoFillCommentsFromAgenda", value)
        End Set
    End Property


    Public Property MinutesSetInitiatorAndSeconderFromSponsors() As Boolean
        Get
            Return CBool(GetAgencySetting("MinutesSetInitiatorAndSeconderFromSponsors", True))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("MinutesSetInitiatorAndSeconderFromSponsors", value)
        End Set
    End Property

    Public Property MinutesConfidentialUntilPublished() As Boolean
        Get
            Return CBool(GetAgencySetting("MinutesConfidentialUntilPublished", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("MinutesConfidentialUntilPublished", value)
        End Set
    End Property

    Public Property CustomHelpTitle() As String
        Get
            Return CStr(GetAgencySetting("CustomHelpTitle", String.Empty))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("CustomHelpTitle", value)
        End Set
    End Property
    Public Property CustomHelpURL() As String
        Get
            Return CStr(GetAgencySetting("CustomHelpURL", String.Empty))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("CustomHelpURL", value)
        End Set
    End Property
    Public Property EDMSLinkName() As String
        Get
            Return CStr(GetAgencySetting("EDMSLinkName", String.Empty))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("EDMSLinkName", value)
        End Set
    End Property
    Public Property EDMSLinkURL() As String
        Get
            Return CStr(GetAgencySetting("EDMSLinkURL", String.Empty))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("EDMSLinkURL", value)
        End Set
    End Property
    Public Property EDMSLocalCopyFolder() As String
        Get
            Return CStr(GetAgencySetting("EDMSLocalCopyFolder", String.Empty))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("EDMSLocalCopyFolder", value)
        End Set
    End Property

    Public Property CustomFieldName(ByVal sTable As String, ByVal iFieldIndex As Integer) As String
        Get
            ' The key joins the prefix, the table name and the index with no separator; for
            ' example, table "Meeting" with index 3 gives "CustomFieldMeeting3".
            Return CStr(GetAgencySetting("CustomField" & sTable & iFieldIndex, ""))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("CustomField" & sTable & iFieldIndex, value)
        End Set
    End Property
    Public Property CustomFieldRequired(ByVal sTable As String, ByVal iFieldIndex As Integer) As Boolean
        Get
            ' Uses the "CustomFieldReq" prefix, so the same table and index give
            ' "CustomFieldReqMeeting3", kept separate from the name key above.
            Return CBool(GetAgencySetting("CustomFieldReq" & sTable & iFieldIndex, False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("CustomFieldReq" & sTable & iFieldIndex, value)
        End Set
    End Property

    Public Property AgendaRollCallFormat() As RollCallFormat
        Get
            Return CInt(GetAgencySetting("AgendaRollCallFormat", RollCallFormat.TableCheckboxes))
        End Get
        Set(ByVal value As RollCallFormat)
            SetAgencySetting("AgendaRollCallFormat", value)
        End Set
    End Property
    Public Property MinutesRollCallFormat() As RollCallFormat
        Get
            Return CInt(GetAgencySetting("MinutesRollCallFormat", RollCallFormat.TableSimple))
        End Get
        Set(ByVal value As RollCallFormat)
            SetAgencySetting("MinutesRollCallFormat", value)
        End Set
    End Property

    'BIDs
    'BTric factors must be encrypted
    Public Property BidTraqServer() As String
        Get
            Return CStr(GetAgencySetting("BidTraqServer", String.Empty))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("BidTraqServer", value)
        End Set
    End Property
    Public Property BidTraqDatabase() As String
        Get
            Return CStr(GetAgencySetting("BidTraqDatabase", "BidTraq"))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("BidTraqDatabase", value)
        End Set
    End Property
    Public Property BidTraqLoginType() As String
        Get
            Return CStr(GetAgencySetting("BidTraqLoginType", "SQL"))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("BidTraqLoginType", value)
        End Set
    End Property
    Public Function GetBidTraqUserName(ByVal pwBidTraqUsername As String) As String
        ' The stored value goes through Util.Ne with "" and CStr before decryption. The same
        ' password must be used for the get and the set, and GetBidTraqPassword follows the same
        ' pattern.
        Return Util.DecryptString(CStr(Util.Ne(GetAgencySetting("BidTraqUserName", String.Empty), "")), _
         pwBidTraqUsername)
    End Function
    Public Sub SetBidTraqUserName(ByVal sName As String, ByVal pwBidTraqUsername As String)
        ' Only the ciphertext from Util.EncryptString reaches the store, so reading the key
        ' directly or through SetAgencySettingByName gives encrypted text.
        SetAgencySetting("BidTraqUserName", Util.EncryptString(sName, pwBidTraqUsername))
    End Sub
    Public Function GetBidTraqPassword(ByVal pwBidTraqPassword As String) As String
        Return Util.DecryptString(CStr(Util.Ne(GetAgencySetting("BidTraqPassword", String.Empty), "")), _
         pwBidTraqPassword)
    End Function
    Public Sub SetBidTraqPassword(ByVal sName As String, ByVal pwBidTraqPassword As String)
        SetAgencySetting("BidTraqPassword", Util.EncryptString(sName, pwBidTraqPassword))
    End Sub
    Public Property BidTraqNextStartDate() As Date
        Get
            ' The default is computed from the clock on each read, so while the key is unset every
            ' read returns one month before the moment of the call, not a fixed date.
            Return CDate(GetAgencySetting("BidTraqNextStartDate", Now.AddMonths(-1)))
        End Get
        Set(ByVal value As Date)
            SetAgencySetting("BidTraqNextStartDate", value)
        End Set
    End Property

    ''' <summary>
    ''' If DepartmentID is 0 or -1 means All Boards
    ''' </summary>
    Public ReadOnly Property BoardName(Optional ByVal MeetingGroupID As Integer = 0) As String
        Get
            ' Looks the ID up in DS.Department on every read. When no row matches, the agency name
            ' is returned, so an ID with no department row gives the agency-level name.
            Dim dr As DB.DepartmentRow = DS.Department.FindByDepartmentID(MeetingGroupID)
            If dr Is Nothing Then
                Return AgencyName
            End If
            Return dr.DepartmentFormalName
        End Get
    End Property

    Public ReadOnly Property BoardInit(Optional ByVal MeetingGroupID As Integer = 0) As String
        Get
            Dim dr As DB.DepartmentRow = DS.Department.FindByDepartmentID(MeetingGroupID)
            If dr Is Nothing Then
                Return AgencyName
            End If
            ' Unlike the address properties, a null Initials field on an existing row also falls
            ' back to AgencyName, not to an empty string.
            If dr.IsInitialsNull Then
                Return AgencyName
            End If
            Return dr.Initials
        End Get
    End Property

    ReadOnly Property BoardAddress1(Optional ByVal MeetingGroupID As Integer = 0) As String
        Get
            Dim dr As DB.DepartmentRow = DS.Department.FindByDepartmentID(MeetingGroupID)
            If dr Is Nothing Then
                Return AgencyAddress1
            End If
            ' A missing row falls back to the agency address, but an existing row with a null
            ' field returns String.Empty. The other four address properties keep the same rule.
            If dr.IsAddress1Null Then
                Return String.Empty
            Else
                Return dr.Address1
            End If
        End Get
    End Property
    ReadOnly Property BoardAddress2(Optional ByVal MeetingGroupID As Integer = 0) As String
        Get
            Dim dr As DB.DepartmentRow = DS.Department.FindByDepartmentID(MeetingGroupID)
            If dr Is Nothing Then
                Return AgencyAddress2
            End If
            If dr.IsAddress2Null Then
                Return String.Empty
            Else
                Return dr.Address2
            End If
        End Get
    End Property

    ReadOnly Property BoardAddressCity(Optional ByVal MeetingGroupID As Integer = 0) As String
        Get
            Dim dr As DB.DepartmentRow = DS.Department.FindByDepartmentID(MeetingGroupID)
            If dr Is Nothing Then
                Return AgencyAddressCity
            End If
            If dr.IsAddressCityNull Then
                Return String.Empty
            Else
                Return dr.AddressCity
            End If
        End Get
    End Property

    ReadOnly Property BoardAddressState(Optional ByVal MeetingGroupID As Integer = 0) As String
        Get
            Dim dr As DB.DepartmentRow = DS.Department.FindByDepartmentID(MeetingGroupID)
            If dr Is Nothing Then
                Return AgencyAddressState
            End If
            If dr.IsAddressStateNull Then
                Return String.Empty
            Else
                Return dr.AddressState
            End If
        End Get
    End Property

    ReadOnly Property BoardAddressPostal(Optional ByVal MeetingGroupID As Integer = 0) As String
        Get
            Dim dr As DB.DepartmentRow = DS.Department.FindByDepartmentID(MeetingGroupID)
            If dr Is Nothing Then
                Return AgencyAddressPostal
            End If
            If dr.IsAddressPostalNull Then
                Return String.Empty
            Else
                Return dr.AddressPostal
            End If
        End Get
    End Property

    ReadOnly Property BoardPhone(Optional ByVal MeetingGroupID As Integer = 0) As String
        Get
            Dim dr As DB.DepartmentRow = DS.Department.FindByDepartmentID(MeetingGroupID)
            If dr Is Nothing Then
                Return AgencyPhone
            End If
            ' A null phone on an existing row falls back to AgencyPhone, like a missing row,
            ' unlike the address fields, which go empty.
            If dr.IsPhoneNull Then
                Return AgencyPhone
            Else
                Return dr.Phone
            End If
        End Get
    End Property
    ReadOnly Property BoardMessage(Optional ByVal MeetingGroupID As Integer = 0 _
     , Optional ByVal IncludeInstructions As Boolean = False _
     , Optional ByVal ShowAgencyMessageIfBoardMessageNull As Boolean = False) As String
        Get
            Dim dr As DB.DepartmentRow = DS.Department.FindByDepartmentID(MeetingGroupID)
            ' The row may be Nothing when the ID is not found; GetBoardMessage treats that as the
            ' agency case.
            Return GetBoardMessage(dr, IncludeInstructions, ShowAgencyMessageIfBoardMessageNull)
        End Get
    End Property

    Function GetBoardMessage(ByVal meetingGroup As DB.DepartmentRow, ByVal IncludeInstructions As Boolean, _
     ByVal ShowAgencyMessageIfBoardMessageNull As Boolean) As String

        Dim sMessage As String = ""
        ' With no row the agency message is always used, whatever
        ' ShowAgencyMessageIfBoardMessageNull says; that flag only matters for a row whose Message
        ' is null.
        If meetingGroup Is Nothing Then
            sMessage = AgencyMessage

        Else
            ' A row with a null Message gives an empty message unless the flag asks for the agency
            ' text, so by default board messages do not inherit the agency message.
            If meetingGroup.IsMessageNull Then
                If ShowAgencyMessageIfBoardMessageNull Then
                    sMessage = AgencyMessage
                End If
            Else
                sMessage = meetingGroup.Message
            End If
        End If
        ' Instructions are appended only when both IncludeInstructions is set and
        ' AgencyInstructions is not empty. For example, message "M" with instructions "I" gives
        ' "M<br/><br/>I", while an empty message gives just "I".
        If Not Util.Empty(AgencyInstructions) Then
            If IncludeInstructions Then
                If Not Util.Empty(sMessage) Then
                    ' The HTML break pair is added only between two non-empty parts, so the result
                    ' never starts with a separator.
                    sMessage &= "<br/><br/>"
                End If
                sMessage &= AgencyInstructions

            End If
        End If
        Return sMessage
    End Function
    Public Property LetterEmailFrom() As String
        Get
            Return CStr(GetAgencySetting("LetterEmailFrom", "Clerk@Organization.com"))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("LetterEmailFrom", value)
        End Set
    End Property

    Public Property LetterEmailBody() As String
        Get
            ' The default body has brace placeholders for board name, letter type, clerk name and
            ' clerk phone. Nothing in this class replaces them; the stored text is returned as is.
            Return CStr(GetAgencySetting("LetterEmailBody", vbCrLf & "The {BoardName} is sending you this {LetterType} as a part of an automated process. Attached is a Microsoft Word document which includes specific details from a recent board meeting that may concern you." & vbCrLf & vbCrLf & "{ClerkName}" & vbCrLf & "{ClerkPhone}"))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("LetterEmailBody", value)
        End Set
    End Property

    Public Property LetterReadReceipt() As String
        Get
            ' The property is a String with the Boolean False as its default, so unset reads as
            ' the text "False".
            Return CStr(GetAgencySetting("LetterReadReceipt", False))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("LetterReadReceipt", value)
        End Set
    End Property

    Public Property LoginMessageTitle() As String
        Get
            Return CStr(GetAgencySetting("LoginMessageTitle", ""))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("LoginMessageTitle", value)
        End Set
    End Property
    Public Property LoginMessageText() As String
        Get
            Return CStr(GetAgencySetting("LoginMessageText", ""))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("LoginMessageText", value)
        End Set
    End Property
    Public Property LoginMessageExpiration() As DateTime
        Get
            ' The default is an empty string, so unset reaches the Util.Empty branch and returns a
            ' far-future date, which keeps the login message from expiring.
            Dim dateObj = GetAgencySetting("LoginMessageExpiration", "")
            If Util.Empty(dateObj) Then
                Return #12/30/9999#
            End If
            ' Date.Parse uses the current culture, so the stored text must be in a format that
            ' culture accepts; a non-empty string that fails to parse throws.
            Return Date.Parse(CStr(dateObj))
        End Get
        Set(ByVal value As DateTime)
            SetAgencySetting("LoginMessageExpiration", value)
        End Set
    End Property

    Public Property AccelaIntegrationDefaultLegiFileTypeID() As Integer
        Get
            ' The key is "IntegrationLegiFile", unrelated to the property name, so the reflection
            ' lookup and the store use different names. The other integration properties below
            ' also store under their own key names.
            Return CInt(GetAgencySetting("IntegrationLegiFile", 0))
        End Get
        Set(ByVal value As Integer)
            SetAgencySetting("IntegrationLegiFile", value)
        End Set
    End Property


    Public Property AccelaIntegrationDefaultTemplateID() As Integer
        Get
            Return CInt(GetAgencySetting("IntegrationTemplate", 0))
        End Get
        Set(ByVal value As Integer)
            SetAgencySetting("IntegrationTemplate", value)
        End Set
    End Property

    Public Property AccelaIntegrationUserName() As String
        Get
            Return CStr(GetAgencySetting("IntegrationUserName", ""))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("IntegrationUserName", value)
        End Set
    End Property

    Public Property AccelaIntegrationPassword() As String
        Get
            ' Encrypted and decrypted with a fixed key that AccelaIntegrationEnvironment
            ' also uses. Changing that literal leaves values already stored undecryptable.
            Return Util.DecryptString(CStr(GetAgencySetting("IntegrationPassword", "")), "INTEGRATION_ENCRYPTION_KEY")
        End Get
        Set(ByVal value As String)
            ' Encrypts with the same fixed literal key the getter uses before writing, so the
            ' store holds only the output of Util.EncryptString, never the plain password.
            Dim sResult As String = Util.EncryptString(value, "INTEGRATION_ENCRYPTION_KEY")
            SetAgencySetting("IntegrationPassword", sResult)
        End Set
    End Property

    Public Property AccelaIntegrationEnvironment() As String
        Get
            ' Uses the same fixed key as AccelaIntegrationPassword. Both must change
            ' together, or existing values stop decrypting.
            Return Util.DecryptString(CStr(GetAgencySetting("IntegrationEnvironment", "")), "INTEGRATION_ENCRYPTION_KEY")
        End Get
        Set(ByVal value As String)
            Dim sResult As String = Util.EncryptString(value, "INTEGRATION_ENCRYPTION_KEY")
            SetAgencySetting("IntegrationEnvironment", sResult)
        End Set
    End Property

    Public Property AccelaIntegrationAgency() As String
        Get
            ' Stored as plain text under its own key name, with no encryption, unlike the password
            ' and environment properties.
            Return CStr(GetAgencySetting("ZenralioIntegrationAgency", ""))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("ZenralioIntegrationAgency", value)
        End Set
    End Property

    Public Property DefaultExpandBookmarks() As String
        Get
            ' Unset returns the text "Outline". The setter stores any string without checking it
            ' against a list of allowed values.
            Return CStr(GetAgencySetting("DefaultExpandBookmarks", "Outline"))
        End Get
        Set(ByVal value As String)
            SetAgencySetting("DefaultExpandBookmarks", value)
        End Set
    End Property

    Public Property DisableDiscussionDelete() As Boolean
        Get
            Return CBool(GetAgencySetting("DisableDiscussionDelete", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("DisableDiscussionDelete", value)
        End Set
    End Property


    Public Property PassingVoteRequiredToAssignDocNum() As Boolean
        Get
            Return CBool(GetAgencySetting("PassingVoteRequiredToAssignDocNum", False))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("PassingVoteRequiredToAssignDocNum", value)
        End Set
    End Property

    Public Property UserAccountSalutation() As Boolean
        Get
            ' Unset gives True, like the other Boolean settings in this class whose default is
            ' True; storing False changes that for all later reads.
            Return CBool(GetAgencySetting("UserAccountSalutation", True))
        End Get
        Set(ByVal value As Boolean)
            SetAgencySetting("UserAccountSalutation", value)
        End Set
    End Property
End Class
