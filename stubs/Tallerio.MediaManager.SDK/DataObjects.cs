// Stand-in for the Tallerio MediaManager SDK: the data objects that 003, 012 and 020 read and
// fill (only the members they use). The SDK hands out copies, so a change is only kept once it
// is sent back through an Update call.
using System;
using System.Collections.Generic;

namespace Tallerio.MediaManager.SDK
{
    public class IntegerCollection : List<int>
    {
        public IntegerCollection() { }
        public IntegerCollection(IEnumerable<int> values) : base(values) { }
    }

    public class EventData
    {
        public int ID { get; set; }
        public string UID { get; set; }
        public string Name { get; set; }
        public int FolderID { get; set; }
        public int CameraID { get; set; }
        public DateTime StartTime { get; set; }
        public DateTime MeetingTime { get; set; }
        public int Duration { get; set; }
        public bool Record { get; set; }
        public bool Broadcast { get; set; }
        public IntegerCollection Views { get; set; }
        public string AgendaFile { get; set; }
        public string Status { get; set; }

        internal EventData Copy()
        {
            var c = (EventData)MemberwiseClone();
            if (Views != null) c.Views = new IntegerCollection(Views);
            return c;
        }
    }

    public class ClipData
    {
        public int ID { get; set; }
        public string UID { get; set; }
        public string Name { get; set; }
        public int FolderID { get; set; }
        public string EventUID { get; set; }
        public DateTime Date { get; set; }
        public DateTime StartTime { get; set; }
        public string FileName { get; set; }
        public string MinutesFile { get; set; }
        public string Status { get; set; }

        internal ClipData Copy() { return (ClipData)MemberwiseClone(); }
    }

    public class CameraData
    {
        public int ID { get; set; }
        public string Name { get; set; }
        public string InternalIP { get; set; }

        internal CameraData Copy() { return (CameraData)MemberwiseClone(); }
    }

    public class FolderData
    {
        public int ID { get; set; }
        public string Name { get; set; }
        public string Type { get; set; }
        public DateTime CreatedDate { get; set; }
        public IntegerCollection Views { get; set; }

        internal FolderData Copy()
        {
            var c = (FolderData)MemberwiseClone();
            if (Views != null) c.Views = new IntegerCollection(Views);
            return c;
        }
    }

    public class ViewData
    {
        public int ID { get; set; }
        public string Name { get; set; }

        internal ViewData Copy() { return (ViewData)MemberwiseClone(); }
    }

    public class TemplateData
    {
        public int ID { get; set; }
        public string Name { get; set; }

        internal TemplateData Copy() { return (TemplateData)MemberwiseClone(); }
    }

    /// <summary>A document sent to the server (agenda, minutes, or a metadata payload).</summary>
    public class Document
    {
        public string Description { get; set; }
        public string Location { get; set; }
        public string FileExtension { get; set; }
        public byte[] FileContents { get; set; }
    }

    public class MinutesDocumentData
    {
        public string UID { get; set; }
        public string Name { get; set; }

        internal MinutesDocumentData Copy() { return (MinutesDocumentData)MemberwiseClone(); }
    }

    /// <summary>Payload that marks a metadata node as an agenda (or minutes) item.</summary>
    public class AgendaItem
    {
    }

    public class MetaDataData
    {
        public int ForeignID { get; set; }
        public string Name { get; set; }
        public int OrderID { get; set; }
        public int TimeStamp { get; set; }
        public int Consent { get; set; }
        public int ClosedSession { get; set; }
        public object Payload { get; set; }
        public MetaDataDataCollection Children { get; set; }
    }

    public class MetaDataDataCollection : List<MetaDataData>
    {
    }

    /// <summary>Links a caller's item (ForeignID) to the metadata node the server made for it.</summary>
    public class KeyMapping
    {
        public int ForeignID { get; set; }
        public int TallerioID { get; set; }
    }
}
