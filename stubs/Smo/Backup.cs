// Stands in for SQL Server Management Objects (SMO): Backup.SqlBackup sends BACKUP DATABASE through System.Data.SqlClient.
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Text.RegularExpressions;

namespace Microsoft.SqlServer.Management.Common
{
    public class ServerConnection
    {
        public ServerConnection(string serverInstance, string userName, string password)
        {
            ServerInstance = serverInstance; Login = userName; Password = password;
        }
        internal string ServerInstance { get; }
        internal string Login { get; }
        internal string Password { get; }
    }
}

namespace Microsoft.SqlServer.Management.Smo
{
    using Microsoft.SqlServer.Management.Common;

    public enum BackupActionType { Database }
    public enum DeviceType { File }

    public class SmoException : Exception
    {
        public SmoException(string message, Exception inner) : base(message, inner) { }
    }

    public class PercentCompleteEventArgs : EventArgs
    {
        public PercentCompleteEventArgs(int percent) { Percent = percent; }
        public int Percent { get; }
    }

    public delegate void PercentCompleteEventHandler(object sender, PercentCompleteEventArgs e);

    public class Server
    {
        public Server(ServerConnection serverConnection) { ConnectionContext = serverConnection; }
        internal ServerConnection ConnectionContext { get; }
    }

    public class BackupDeviceList : List<string>
    {
        public void AddDevice(string name, DeviceType deviceType) { Add(name); }
    }

    public class Backup
    {
        public BackupActionType Action { get; set; }
        public string Database { get; set; }
        public BackupDeviceList Devices { get; } = new BackupDeviceList();
        public bool Incremental { get; set; }
        public int PercentCompleteNotification { get; set; } = 10;
        public event PercentCompleteEventHandler PercentComplete;

        private static string Quote(string s) => "N'" + s.Replace("'", "''") + "'";

        /// <summary>
        /// Runs the backup on the server; progress comes from the server's "n percent processed"
        /// messages, and 100 is reported at the end if the server did not say so.
        /// </summary>
        public void SqlBackup(Server srv)
        {
            var c = srv.ConnectionContext;
            var csb = new SqlConnectionStringBuilder { DataSource = c.ServerInstance, UserID = c.Login, Password = c.Password };
            string sql = "BACKUP DATABASE [" + Database.Replace("]", "]]") + "] TO " +
                string.Join(", ", Devices.ConvertAll(d => "DISK = " + Quote(d))) +
                " WITH " + (Incremental ? "DIFFERENTIAL, " : "") + "STATS = " + PercentCompleteNotification;
            int last = 0;
            try
            {
                using (var con = new SqlConnection(csb.ConnectionString))
                {
                    con.FireInfoMessageEventOnUserErrors = false;
                    con.InfoMessage += (s, e) =>
                    {
                        var m = Regex.Match(e.Message, @"(\d+) percent processed");
                        if (m.Success) { last = int.Parse(m.Groups[1].Value); PercentComplete?.Invoke(this, new PercentCompleteEventArgs(last)); }
                    };
                    con.Open();
                    using (var cmd = new SqlCommand(sql, con) { CommandTimeout = 0 }) cmd.ExecuteNonQuery();
                }
            }
            catch (SqlException ex)
            {
                throw new SmoException("Backup failed for Server '" + c.ServerInstance + "'. " + ex.Message, ex);
            }
            if (last < 100) PercentComplete?.Invoke(this, new PercentCompleteEventArgs(100));
        }
    }
}
