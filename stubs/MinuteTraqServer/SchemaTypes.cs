// Stand-in for the MinuteTraq server: the schema types of the web service's parameters that are not
// DataSets (the search field choices and the import hints), with the members the client's callers use.
using System.Xml.Serialization;

namespace MinuteTraqServer
{
    [XmlType(Namespace = Data_1_0.Ns)]
    public enum MeetingFilter { All, ItemsOnly, ItemsWithResolutions, ItemsWithPublicHearings }

    [XmlType(Namespace = Data_1_0.Ns)]
    public class ImportingHint
    {
        public string Name;
        public string Value;
    }

    [XmlType(Namespace = Data_1_0.Ns)]
    public enum ResolutionFindTextFields { rftAll, rftTitle, rftDescription, rftKeywords, rftMemo, rftDoc, rftDocNumFull, rftAttachments }

    [XmlType(Namespace = Data_1_0.Ns)]
    public enum ResolutionFindDateFields { rfdtAll, rfdtAllWithUserDates, rfdtCreated, rfdtSubmitted, rfdtUpdated, rfdtMeeting, rfdtAnyMeeting, rfdtAdopted, rfdtApprovals, rfdtLog, rfdtUser }

    [XmlType(Namespace = Data_1_0.Ns)]
    public enum ResolutionFindUserFields { rfuAll, rfuInitiator, rfuPreparer, rfuSponsor }

    [XmlType(Namespace = Data_1_0.Ns)]
    public enum MinutesFindTextFields { mftAll }

    [XmlType(Namespace = Data_1_0.Ns)]
    public enum MinutesFindDateFields { mfdtAll }

    [XmlType(Namespace = Data_1_0.Ns)]
    public enum MinutesFindUserFields { mfuAll }

    [XmlType(Namespace = Data_1_0.Ns)]
    public enum MinutesFindOtherFields { mfoAll }

    [XmlType(Namespace = Data_1_0.Ns)]
    public enum DocumentFindTextFields { dftAll }

    [XmlType(Namespace = Data_1_0.Ns)]
    public enum DocumentFindDateFields { dfdtAll }

    [XmlType(Namespace = Data_1_0.Ns)]
    public enum DocumentFindNumberFields { dfnAll }

    [XmlType(Namespace = Data_1_0.Ns)]
    public enum DocumentFindLookupFields { dflAll }
}
