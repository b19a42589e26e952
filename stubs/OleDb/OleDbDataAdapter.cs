// Stand-in for Jet OLE DB over SQLite: the OleDbDataAdapter that DialectDBEngineCore uses, filling
// a DataSet through a Mono.Data.Sqlite SqliteDataAdapter.
using Mono.Data.Sqlite;

namespace System.Data.OleDb
{
    internal class OleDbDataAdapter
    {
        public OleDbCommand SelectCommand { get; set; }

        public int Fill(DataSet dset, string strTableName)
        {
            return new SqliteDataAdapter(SelectCommand.Sqlite).Fill(dset, strTableName);
        }
    }
}
