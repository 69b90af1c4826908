/*
 * Declares a class whose only member is an empty parameterless constructor.
 */
namespace Tallerio.MeetingServer.ServiceInterfaces
{
    public class DataContractUtility
    {
        public DataContractUtility()
        {
        }
    }
}
