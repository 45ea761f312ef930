// Plain stand-in for SMO's SmoApplication. There is no SQL Server here and the stand-in sends
// nothing on the network: the list of servers it gives has SMO's columns and no rows.
using System.Data;

namespace Microsoft.SqlServer.Management.Smo
{
    public static class SmoApplication
    {
        public static DataTable EnumAvailableSqlServers(bool localOnly)
        {
            var table = new DataTable("SqlServers");
            table.Columns.Add("Name", typeof(string));
            table.Columns.Add("Server", typeof(string));
            table.Columns.Add("Instance", typeof(string));
            return table;
        }
    }
}
