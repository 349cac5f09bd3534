// The stand-in for the Back end Web API: the Processes area.
namespace BackEnd;

public static class ProcessesEndpoints
{
    public static void MapProcesses(this RouteGroupBuilder api)
    {
    }
}
