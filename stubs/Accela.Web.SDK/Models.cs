// Stand-in for the Accela Web SDK (Accela.Web.SDK.Models): the record, document and condition models
// with the members 007 ConstructSDKIntegration and 020's AccelaIntegrationTests use. The names are lower
// case because they are the JSON field names of the local store (see LocalPlatform.cs).
using System.Collections.Generic;

namespace Accela.Web.SDK.Models
{
    public class Record
    {
        public string id { get; set; }
        public string customId { get; set; }
        public string name { get; set; }
        public string description { get; set; }
        public string createdBy { get; set; }
        /// <summary>Date the record was opened, as text (e.g. "2015-04-22 00:00:00").</summary>
        public string openedDate { get; set; }
        public Status status { get; set; }
        public RecordType type { get; set; }
        public List<Address> addresses { get; set; }
        public List<Condition> conditions { get; set; }
        /// <summary>Custom forms: each a set of field name to value, with the form's "id" among them.</summary>
        public List<Dictionary<string, string>> customForms { get; set; }
    }

    public class RecordType
    {
        public string type { get; set; }
        public string group { get; set; }
        public string subType { get; set; }
    }

    public class Status
    {
        public string value { get; set; }
        public string text { get; set; }
        public string group { get; set; }
    }

    public class Address
    {
        public string addressLine1 { get; set; }
        public string addressLine2 { get; set; }
        public string city { get; set; }
        public string state { get; set; }
    }

    public class Condition
    {
        /// <summary>Identifies the condition within its record when it is updated.</summary>
        public long? id { get; set; }
        public Group group { get; set; }
        public Status status { get; set; }
    }

    public class Group
    {
        public string value { get; set; }
    }

    public class Document
    {
        public int id { get; set; }
        public string fileName { get; set; }
        public string uploadedDate { get; set; }
        public string modifiedDate { get; set; }
    }

    /// <summary>Search criteria of RecordHandler.SearchRecords; unset members do not filter.</summary>
    public class RecordFilter
    {
        public string customId { get; set; }
        /// <summary>Earliest opened date (inclusive), as text.</summary>
        public string openedDate { get; set; }
        /// <summary>Latest opened date (inclusive), as text.</summary>
        public string endOpenedDate { get; set; }
        /// <summary>Only records holding a condition of this group (group.value) match.</summary>
        public Condition condition { get; set; }
    }
}
