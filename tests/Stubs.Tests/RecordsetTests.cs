using MySqlConnector;
using Xunit;
using ADOR;

namespace Stubs.Tests
{
    public class RecordsetTests
    {
        private const string MariaDb = "Server=127.0.0.1;Port=3307;User ID=sa;Password=sa";
        // As 004 opens its recordsets: an OLE DB connection string to SQL Server (the stand-in on this machine).
        private const string SqlOleDb = "Provider=SQLOLEDB;Data Source=127.0.0.1;Initial Catalog=stubs_tests;User Id=sa; Password=sa;";

        private static object Query(string sql)
        {
            using (var con = new MySqlConnection(MariaDb))
            {
                con.Open();
                return new MySqlCommand(sql, con).ExecuteScalar();
            }
        }

        // AddNew/Update, an edit saved on moving off the record, Filter and Delete, as 004's screens use them.
        [Fact]
        public void RecordsetChangesReachTheDatabase()
        {
            Query(@"CREATE DATABASE IF NOT EXISTS stubs_tests;
                CREATE OR REPLACE TABLE stubs_tests.adormarks (studentid varchar(10) PRIMARY KEY, score int);
                INSERT INTO stubs_tests.adormarks VALUES ('A1', 5), ('A2', 7);");
            var rs = new Recordset { CursorLocation = CursorLocationEnum.adUseClient };
            rs.Open("select * from adormarks order by studentid", SqlOleDb, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic);
            Assert.Equal(2, rs.RecordCount);
            rs.AddNew();
            rs.Fields["studentid"].Value = "A3";
            rs.Fields["score"].Value = 9;
            rs.Update();

            rs.Filter = "score > 6";
            Assert.Equal(2, rs.RecordCount);
            Assert.Equal("A2", rs.Fields[0].Value);
            rs.Fields["score"].Value = 8;
            rs.MoveNext();
            rs.Delete(AffectEnum.adAffectCurrent);
            rs.MoveNext();
            Assert.True(rs.EOF);
            rs.Close();

            Assert.Equal("A1:5,A2:8", Query("SELECT group_concat(concat(studentid, ':', score) ORDER BY studentid) FROM stubs_tests.adormarks"));
        }
    }
}
