using System.ServiceModel;
using System.Xml.Serialization;

namespace TallerioPlatformClient.GPCaptionService
{
    /// <summary>
    /// One caption line: its time in milliseconds into the clip and its text.
    /// </summary>
    [XmlType(Namespace = "urn:CaptionsWebService")]
    public partial class Caption
    {
        [XmlElement("time", Order = 0)]
        public int Time { get; set; }

        [XmlElement("caption", Order = 1)]
        public string Caption1 { get; set; }
    }

    /// <summary>
    /// The caption web service of the platform (SOAP, {host}/sdk/captions.php).
    /// </summary>
    [ServiceContract(Namespace = "urn:CaptionsWebService", ConfigurationName = "GPCaptionService.CaptionsWebServicePort")]
    public interface CaptionsWebServicePort
    {
        /// <summary>Stores the captions of a clip and returns how many were stored.</summary>
        [OperationContract(Action = "urn:CaptionsWebService#LogCaptions", ReplyAction = "*")]
        [XmlSerializerFormat(SupportFaults = true)]
        [return: MessageParameter(Name = "return")]
        int LogCaptions(string clipUID, Caption[] captions);
    }

    public partial class CaptionsWebServicePortClient : ClientBase<CaptionsWebServicePort>, CaptionsWebServicePort
    {
        public CaptionsWebServicePortClient(string endpointConfigurationName, string remoteAddress)
            : base(endpointConfigurationName, remoteAddress)
        {
        }

        public int LogCaptions(string clipUID, Caption[] captions)
        {
            return Channel.LogCaptions(clipUID, captions);
        }
    }
}
