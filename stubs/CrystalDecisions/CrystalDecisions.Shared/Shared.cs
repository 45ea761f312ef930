// Stand-in for CrystalDecisions.Shared (plain): the types that the typed reports name.
namespace CrystalDecisions.Shared
{
    public interface IParameterField
    {
        string Name { get; }
    }

    public class ExportOptions { }

    public class RequestContext { }
}
