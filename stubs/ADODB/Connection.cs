// Stand-in for ADODB.Connection (plain): keeps its connection string and command timeout; no
// provider is behind it.
namespace ADODB
{
    public class Connection
    {
        public string ConnectionString { get; set; } = "";
        public int CommandTimeout { get; set; } = 30;
    }
}
