using System;
using System.Configuration;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using Xunit;

// Through plain SqlClient against the running stand-in (./services.sh start), on the objects of
// db/sqlservertest/SqlServer.sql.
public class SqlServerTests
{
    static SqlConnection Open()
    {
        var c = new SqlConnection(ConfigurationManager.ConnectionStrings["Test"].ConnectionString);
        c.Open();
        return c;
    }

    static DataTable Fill(SqlCommand cmd)
    {
        var t = new DataTable();
        new SqlDataAdapter(cmd).Fill(t);
        return t;
    }

    static object Scalar(SqlConnection c, string sql) => new SqlCommand(sql, c).ExecuteScalar();

    [Fact]
    public void SelectTopConcat()
    {
        using (var c = Open())
        {
            var t = Fill(new SqlCommand("select top 2 name + '-' + code from t order by 1", c));
            Assert.Equal(2, t.Rows.Count);
            Assert.Equal("alpha-A1", t.Rows[0][0]);
            Assert.Equal("beta-B2", t.Rows[1][0]);
        }
    }

    [Fact]
    public void NamedInstanceThroughBrowser()
    {
        var cs = new SqlConnectionStringBuilder(ConfigurationManager.ConnectionStrings["Test"].ConnectionString)
        {
            DataSource = System.Net.Dns.GetHostName() + "\\SQLEXPRESS"
        };
        using (var c = new SqlConnection(cs.ConnectionString))
        {
            c.Open();
            Assert.Equal("alpha", Scalar(c, "SELECT name FROM t WHERE code = 'A1'"));
        }
    }

    [Fact]
    public void TranslatedFunctions()
    {
        using (var c = Open())
        {
            var r = Fill(new SqlCommand(
                "SELECT [n] = ISNULL(NULL, N'x') + name, convert(varchar(10), testdate, 103) AS d103, CAST(amount AS int) AS amt, " +
                "DATEDIFF(d, testdate, DATEADD(day, 3, testdate)) AS dd, DATEPART(m, testdate) AS mon, datepart(d,testdate) AS dy, LEN(name + '  ') AS ln, " +
                "CHARINDEX('p', name) AS ci, SUBSTRING(name, 2, 3) AS sub, YEAR(GETDATE()) AS yr, code + name AS cn " +
                "FROM sqlservertest.dbo.[t] WHERE testdate < '01/01/2016' AND name LIKE 'al%'", c));
            var row = r.Rows[0];
            Assert.Equal("xalpha", row["n"]);
            Assert.Equal("31/12/2015", row["d103"]);
            Assert.Equal(10, row["amt"]);
            Assert.Equal(3, row["dd"]);
            Assert.Equal(12, row["mon"]);
            Assert.Equal(31, row["dy"]);
            Assert.Equal(5, row["ln"]);
            Assert.Equal(3, row["ci"]);
            Assert.Equal("lph", row["sub"]);
            Assert.Equal(DateTime.Now.Year, row["yr"]);
            Assert.Equal("A1alpha", row["cn"]);
        }
    }

    [Fact]
    public void NamesMariaDbReservesStayNames()
    {
        using (var c = Open())
            Assert.Equal("A1", Scalar(c, "Select release.code from t release where release.name = 'alpha'"));
    }

    [Fact]
    public void TempTableSelectIntoUpdateFromAndIdentity()
    {
        using (var c = Open())
        {
            new SqlCommand("SELECT name, code INTO #w FROM t WHERE code LIKE '[AB]%' OR code = 'A1'; " +
                           "UPDATE w SET code = t.code + 'x' FROM #w w JOIN t ON t.name = w.name", c).ExecuteNonQuery();
            Assert.Equal("A1x", Scalar(c, "SELECT code FROM #w WHERE name = 'alpha'"));
            var id = Convert.ToInt32(Scalar(c, "INSERT INTO t (name) VALUES ('ident'); SELECT SCOPE_IDENTITY()"));
            Assert.Equal(id, Convert.ToInt32(Scalar(c, "SELECT @@IDENTITY")));
            Assert.Equal(1, new SqlCommand("DELETE t WHERE id = @id", c) { Parameters = { new SqlParameter("@id", id) } }.ExecuteNonQuery());
        }
    }

    [Fact]
    public void TableValuedFunctionContainsAndExecInBatch()
    {
        using (var c = Open())
        {
            Assert.Equal("beta", Scalar(c, "select f.name from dbo.f_codes('B') f"));
            Assert.Equal("20.00", ((decimal)Scalar(c, "select amount from dbo.f_codes('B') f")).ToString(System.Globalization.CultureInfo.InvariantCulture));
            Assert.Equal("gamma", Scalar(c, "select name from t where CONTAINS((*), '\"gam*\"')"));
            var ds = new DataSet();
            new SqlDataAdapter("DECLARE @c varchar(10); EXEC sp_getcode @code = @c OUTPUT, @name = 'gamma'; SELECT @c", c).Fill(ds);
            Assert.Equal("C3", ds.Tables[1].Rows[0][0]);
        }
    }

    [Fact]
    public void StoredProcedureWithOutputParameter()
    {
        using (var c = Open())
        {
            var cmd = new SqlCommand("sp_getcode", c) { CommandType = CommandType.StoredProcedure };
            cmd.Parameters.AddWithValue("@name", "beta");
            cmd.Parameters.Add("@code", SqlDbType.VarChar, 10).Direction = ParameterDirection.Output;
            var rows = Fill(cmd);
            Assert.Equal(20.00m, rows.Rows[0]["amount"]);
            Assert.Equal("B2", cmd.Parameters["@code"].Value);
        }
    }

    [Fact]
    public void ExecuteSqlWithTypedParameters()
    {
        using (var c = Open())
        {
            var cmd = new SqlCommand("SELECT COUNT(*) FROM t WHERE testdate >= @from AND amount > @amt AND active = @on AND name <> @n", c);
            cmd.Parameters.Add("@from", SqlDbType.DateTime).Value = new DateTime(2016, 1, 1);
            cmd.Parameters.Add("@amt", SqlDbType.Decimal).Value = 20.5m;
            cmd.Parameters.Add("@on", SqlDbType.Bit).Value = true;
            cmd.Parameters.Add("@n", SqlDbType.NVarChar, 50).Value = "x'y";
            Assert.Equal(1, cmd.ExecuteScalar());
        }
    }

    [Fact]
    public void TransactionRolledBack()
    {
        using (var c = Open())
        {
            var tr = c.BeginTransaction();
            new SqlCommand("UPDATE t SET code = 'zz' WHERE name = 'alpha'", c, tr).ExecuteNonQuery();
            Assert.Equal("zz", new SqlCommand("SELECT code FROM t WHERE name = 'alpha'", c, tr).ExecuteScalar());
            tr.Rollback();
            Assert.Equal("A1", Scalar(c, "SELECT code FROM t WHERE name = 'alpha'"));
        }
    }

    [Fact]
    public void ErrorReachesCaller()
    {
        using (var c = Open())
        {
            var e = Assert.Throws<SqlException>(() => Scalar(c, "SELECT nosuchcolumn FROM t"));
            Assert.Contains("nosuchcolumn", e.Message);
        }
    }

    [Fact]
    public void FillGivesTypedColumns()
    {
        using (var c = Open())
        {
            var t = Fill(new SqlCommand("SELECT id, name, amount, active, testdate FROM t WHERE name = 'alpha'", c));
            Assert.Equal(new[] { typeof(int), typeof(string), typeof(decimal), typeof(bool), typeof(DateTime) },
                new[] { 0, 1, 2, 3, 4 }.Select(i => t.Columns[i].DataType));
            Assert.Equal(new DateTime(2015, 12, 31, 10, 20, 30), t.Rows[0]["testdate"]);
        }
    }

    [Fact]
    public void CommandBuilderUpdatesChangedRow()
    {
        using (var c = Open())
        {
            new SqlCommand("INSERT INTO t (name, code) VALUES ('builder', 'b0')", c).ExecuteNonQuery();
            // With a parameter, Mono asks for the key information in a request of its own (a lone SET FMTONLY ON).
            var da = new SqlDataAdapter("SELECT id, name, code FROM t WHERE name = @name", c);
            da.SelectCommand.Parameters.AddWithValue("@name", "builder");
            new SqlCommandBuilder(da);
            var t = new DataTable();
            da.FillSchema(t, SchemaType.Source);
            da.Fill(t);
            Assert.Equal("id", t.PrimaryKey[0].ColumnName);
            t.Rows[0]["code"] = "b1";
            Assert.Equal(1, da.Update(t));
            Assert.Equal("b1", Scalar(c, "SELECT code FROM t WHERE name = 'builder'"));
            new SqlCommand("DELETE FROM t WHERE name = 'builder'", c).ExecuteNonQuery();
        }
    }
}
