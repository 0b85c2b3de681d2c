// Stand-in for the host's commands type library (namespace EspritCommands): the add-in service
// through which an add-in registers its commands and hears them run.
namespace EspritCommands
{
    public delegate void _IAddInEvents_OnCommandEventHandler(int Cookie, int UserId);

    public interface AddIn
    {
        int GetCookie();
        int AddCommand(int Cookie, int UserId, string Name);
        void DeleteCommand(int CommandId);
        event _IAddInEvents_OnCommandEventHandler OnCommand;
    }
}
