// The stand-in for the Back end Web API: the BOM area.
namespace BackEnd;

public static class BomEndpoints
{
    public static void MapBom(this RouteGroupBuilder api)
    {
    }
}
