// Stand-in for Jet OLE DB over SQLite: the OleDbCommand that DialectDBEngineCore uses, handed to a
// Mono.Data.Sqlite SqliteCommand; its "?" parameters bind in the order they are added.
using Mono.Data.Sqlite;

namespace System.Data.OleDb
{
    internal class OleDbCommand
    {
        private OleDbConnection m_dbConnection;
        internal readonly SqliteCommand Sqlite = new SqliteCommand();

        public CommandType CommandType
        {
            get { return Sqlite.CommandType; }
            set { Sqlite.CommandType = value; }
        }
        public OleDbConnection Connection
        {
            get { return m_dbConnection; }
            set { m_dbConnection = value; Sqlite.Connection = value == null ? null : value.Sqlite; }
        }
        public string CommandText
        {
            get { return Sqlite.CommandText; }
            set { Sqlite.CommandText = value; }
        }
        public OleDbParameterCollection Parameters
        {
            get { return new OleDbParameterCollection(Sqlite.Parameters); }
        }

        public int ExecuteNonQuery()
        {
            return Sqlite.ExecuteNonQuery();
        }
    }

    internal class OleDbParameterCollection
    {
        private readonly SqliteParameterCollection m_colParams;

        internal OleDbParameterCollection(SqliteParameterCollection colParams)
        {
            m_colParams = colParams;
        }

        public void Clear()
        {
            m_colParams.Clear();
        }

        // The name is left out: SQLite binds unnamed "?" parameters by position.
        public void AddWithValue(string strName, object objValue)
        {
            m_colParams.Add(new SqliteParameter { Value = objValue });
        }
    }
}
