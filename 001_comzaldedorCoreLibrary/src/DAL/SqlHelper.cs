/*
 * Runs SQL Server commands through SqlClient. ExecuteDataset opens a connection of its own, fills
 * a DataSet from every result set the command returns, and closes the connection on leaving.
 * ExecuteNonQuery runs on the connection of a transaction the caller already holds and returns the
 * affected row count. Both build their command in CreateCommand, which adds the caller's
 * SqlParameter objects themselves, and both clear the command's parameters before returning.
 */
using System;
using System.Data;
using System.Data.SqlClient;

namespace com.zaldedor.CoreLibrary.DAL
{
    /// <summary>
    /// Runs text or stored-procedure commands on SqlClient for DBHandler, alone or on a transaction.
    /// Output parameters are written back into the SqlParameter objects passed in.
    /// </summary>
    public static class SqlHelper
    {
        public static DataSet ExecuteDataset(string connectionString, CommandType commandType, string commandText, params SqlParameter[] commandParameters)
        {
            using (SqlConnection connection = new SqlConnection(connectionString))
            using (SqlCommand command = CreateCommand(connection, null, commandType, commandText, commandParameters))
            {
                connection.Open();
                DataSet ds = new DataSet();
                using (SqlDataAdapter adapter = new SqlDataAdapter(command))
                {
                    adapter.Fill(ds);
                }
                // Detaching the parameters lets the caller pass the same SqlParameter objects to
                // another command, since a parameter can belong to only one SqlParameterCollection
                // at a time.
                command.Parameters.Clear();
                return ds;
            }
        }

        public static int ExecuteNonQuery(SqlTransaction transaction, CommandType commandType, string commandText, params SqlParameter[] commandParameters)
        {
            // Nothing here opens the connection or commits the transaction, so both stay with the
            // caller, and the connection must already be open.
            using (SqlCommand command = CreateCommand(transaction.Connection, transaction, commandType, commandText, commandParameters))
            {
                int rows = command.ExecuteNonQuery();
                command.Parameters.Clear();
                return rows;
            }
        }

        private static SqlCommand CreateCommand(SqlConnection connection, SqlTransaction transaction, CommandType commandType, string commandText, SqlParameter[] commandParameters)
        {
            SqlCommand command = new SqlCommand(commandText, connection, transaction);
            command.CommandType = commandType;
            // An explicit null array yields a command with no parameters.
            if (commandParameters != null)
            {
                foreach (SqlParameter p in commandParameters)
                {
                    // A null input value is sent as NULL rather than left out.
                    if (p.Direction != ParameterDirection.Output && p.Value == null)
                        p.Value = DBNull.Value;
                    command.Parameters.Add(p);
                }
            }
            return command;
        }
    }
}
