/*
 * Names two document kinds. Agenda is 0 and so is the default value.
 */
namespace Tallerio.MeetingServer.ServiceInterfaces
{
    public enum DocumentType
    {
        Agenda,
        Minutes
    }
}
