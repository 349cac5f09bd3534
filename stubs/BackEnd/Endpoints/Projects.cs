// The stand-in for the Back end Web API: the Projects area.
namespace BackEnd;

public static class ProjectsEndpoints
{
    public static void MapProjects(this RouteGroupBuilder api)
    {
    }
}
