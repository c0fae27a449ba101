// Stands in for DevExpress.UserSkins: the bonus and Office skin sets, named by the program only to find the assembly
// that holds them (GetType(...).Assembly) and register it with the skin manager.
namespace DevExpress.UserSkins
{
    /// <summary>The bonus skin set.</summary>
    public class BonusSkins { }

    /// <summary>The Office skin set.</summary>
    public class OfficeSkins { }
}
