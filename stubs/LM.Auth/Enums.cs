// Stand-in for LM.Auth (third-party, not served by any registry): the enums of LM.Auth.Models,
// written from the callers in 019, 017, 020, 011 and 022. The numbers are stored in the
// UserType and LegiFileType tables (Byte columns).
namespace LM.Auth.Models
{
    /// <summary>
    /// Kind of account a client connects as. The numbers are the UserTypeID values of the
    /// UserType table (10 normal, 20 eCitizen/web, 30 system, 40 encoder service).
    /// </summary>
    public enum UserType : byte
    {
        Unknown = 0,
        User = 10,
        /// <summary>A normal user signing in with login and password.</summary>
        Basic = 10,
        Web = 20,
        /// <summary>Anonymous read-only connection (a web-type account).</summary>
        Viewer = 20,
        /// <summary>System account the boardroom kiosk syncs with.</summary>
        EBSync = 30,
        Service = 40,
    }

    /// <summary>
    /// Who may see a field of a legislative file (body, comments, discussion), set per file type.
    /// 0 means not set.
    /// </summary>
    public enum LegiFileSecurity : byte
    {
        /// <summary>Follows the agency-wide web portal setting.</summary>
        Default = 10,
        Public = 20,
        StaffOnly = 30,
        BoardOnly = 40,
        CanAlwaysPrint = 50,
        NeverCanPrint = 60,
    }
}
