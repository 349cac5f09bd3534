// The stand-in for the Back end Web API: the Tasks area.
namespace BackEnd;

public static class TasksEndpoints
{
    public static void MapTasks(this RouteGroupBuilder api)
    {
    }
}
