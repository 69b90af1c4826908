// Stand-in for LMComp (third-party, not served by any registry): the two enums 019 (DBUtil_2.vb)
// compares with the ResolutionStatusID and WorkItemTypeID columns. Only the members called are
// here; their numbers are those columns' values.
namespace LMComp
{
    public enum ResolutionStatus : byte
    {
        Draft = 10,
        Adopted = 140,
    }

    public enum WorkItemType : byte
    {
        MeetingGroup = 70,
    }
}
