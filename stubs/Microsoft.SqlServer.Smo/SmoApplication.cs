// Stand-in for SMO's SmoApplication: lists SQL Server instances by asking the SQL Server Browser
// service (UDP 1434) on this machine, or by broadcast on the local network.
using System;
using System.Collections.Generic;
using System.Data;
using System.Net;
using System.Net.Sockets;
using System.Text;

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
            var seen = new HashSet<string>();
            using (var udp = new UdpClient())
            {
                udp.EnableBroadcast = true;
                udp.Client.ReceiveTimeout = 1500;
                var target = localOnly ? IPAddress.Loopback : IPAddress.Broadcast;
                udp.Send(new byte[] { 0x02 }, 1, new IPEndPoint(target, 1434));
                try
                {
                    while (true)
                    {
                        var from = new IPEndPoint(IPAddress.Any, 0);
                        var reply = udp.Receive(ref from);
                        if (reply.Length < 3) continue;
                        foreach (var instance in Encoding.ASCII.GetString(reply, 3, reply.Length - 3).Split(new[] { ";;" }, StringSplitOptions.RemoveEmptyEntries))
                        {
                            var parts = instance.Split(';');
                            var values = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
                            for (int i = 0; i + 1 < parts.Length; i += 2) values[parts[i]] = parts[i + 1];
                            string server, name;
                            if (!values.TryGetValue("ServerName", out server)) continue;
                            values.TryGetValue("InstanceName", out name);
                            string full = string.IsNullOrEmpty(name) || name == "MSSQLSERVER" ? server : server + "\\" + name;
                            if (seen.Add(full)) table.Rows.Add(full, server, name);
                        }
                    }
                }
                catch (SocketException)
                {
                    // The wait for answers is over.
                }
            }
            return table;
        }
    }
}
