// The stand-in for the Back end Web API: the UsersAndGroups area.
namespace BackEnd;

public static class UsersAndGroupsEndpoints
{
    public static void MapUsersAndGroups(this RouteGroupBuilder api)
    {
    }
}
