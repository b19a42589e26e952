// Stand-in for Jet OLE DB over SQLite: the OleDbConnection that DialectDBEngineCore uses, opening
// the "Data Source" of its connection string as a SQLite file through Mono.Data.Sqlite (Mono's
// System.Data.OleDb is not implemented). Compiled into DialectDBEngine.dll, internal.
using System.Data.Common;
using System.IO;
using Mono.Data.Sqlite;

namespace System.Data.OleDb
{
    internal class OleDbConnection
    {
        private readonly string m_strFile;
        internal readonly SqliteConnection Sqlite;

        public OleDbConnection(string strConnect)
        {
            DbConnectionStringBuilder builder = new DbConnectionStringBuilder();
            builder.ConnectionString = strConnect;
            m_strFile = builder.ContainsKey("Data Source") ? builder["Data Source"].ToString().Trim().Replace('\\', '/') : "";
            Sqlite = new SqliteConnection("Data Source=" + m_strFile);
        }

        public void Open()
        {
            // Jet fails on a missing file, where SQLite would make a new one.
            if (!File.Exists(m_strFile))
            {
                throw new FileNotFoundException("Could not find file '" + m_strFile + "'.", m_strFile);
            }
            Sqlite.Open();
        }

        public void Close()
        {
            Sqlite.Close();
        }
    }
}
