// The stand-in for the Back end Web API: the File area.
namespace BackEnd;

public static class FilesEndpoints
{
    public static void MapFiles(this RouteGroupBuilder api)
    {
    }
}
