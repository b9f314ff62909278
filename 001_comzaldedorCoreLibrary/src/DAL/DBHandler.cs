/*
 * Runs SQL text and stored procedures against the connection string in the static CnStr, which
 * must be set before any call. The dataset reads hand that string straight to SqlHelper. Each
 * non-query method opens its own connection and runs the command inside a transaction. It commits
 * on success, or rolls back and rethrows on failure, and returns whatever SqlHelper reports.
 */
using System;
using System.Data;
using System.Data.SqlClient;

namespace com.zaldedor.CoreLibrary.DAL
{
    public class DBHandler
    {

        /// <summary>
        /// One process-wide value shared by every method and caller, so changing it redirects all
        /// later calls.
        /// </summary>
        public static string CnStr;
        public static DataSet ExecuteDataset(string SqlQuery)
        {
            return SqlHelper.ExecuteDataset(CnStr, CommandType.Text, SqlQuery);

        }

        /// <summary>
        /// The result is the value SqlHelper.ExecuteNonQuery returns; on failure nothing is
        /// returned, because the exception is rethrown.
        /// </summary>
        public static int ExecuteNonQuery(string SqlQuery)
        {
            int rterr = 0;
            using (SqlConnection sqlCon = new SqlConnection(CnStr))
            {
                sqlCon.Open();
                try
                {
                    // BeginTransaction needs an already open connection, so Open must come first;
                    // passing sqlTran to SqlHelper makes the command join this transaction.
                    using (SqlTransaction sqlTran = sqlCon.BeginTransaction())
                    {

                        try
                        {
                            rterr = SqlHelper.ExecuteNonQuery(sqlTran, CommandType.Text, SqlQuery);
                            sqlTran.Commit();
                        }
                        catch (Exception ex)
                        {
                            // Rollback undoes any partial work before the bare throw passes on the
                            // original exception with its stack trace intact.
                            sqlTran.Rollback();
                            throw;
                        }
                    }
                }
                catch (Exception ex)
                {
                    throw;
                }
                finally
                {
                    // Close runs on both the success and failure paths, ahead of the disposal at
                    // the end of the using block.
                    if (sqlCon != null)
                    {
                        sqlCon.Close();
                    }
                }
            }
            return rterr;
        }


        /// <summary>
        /// Same flow as the text overload but binds SqlParams; the params keyword lets callers list
        /// parameters inline or leave them out.
        /// </summary>
        public static int ExecuteNonQuery(string SqlQuery, params SqlParameter[] SqlParams)
        {
            int rterr = 0;
            using (SqlConnection sqlCon = new SqlConnection(CnStr))
            {
                sqlCon.Open();
                try
                {
                    using (SqlTransaction sqlTran = sqlCon.BeginTransaction())
                    {

                        try
                        {
                            rterr = SqlHelper.ExecuteNonQuery(sqlTran, CommandType.Text, SqlQuery, SqlParams);
                            sqlTran.Commit();
                        }
                        catch (Exception ex)
                        {
                            sqlTran.Rollback();
                            throw;
                        }
                    }
                }
                catch (Exception ex)
                {
                    throw;
                }
                finally
                {
                    if (sqlCon != null)
                    {
                        sqlCon.Close();
                    }
                }
            }
            return rterr;
        }


        /// <summary>
        /// procedureName is run as a stored procedure, and SqlParams is a plain array that callers
        /// must pass explicitly.
        /// </summary>
        public static int ExecuteNonQuerySp(string procedureName, SqlParameter[] SqlParams)
        {
            int rterr = 0;
            using (SqlConnection sqlCon = new SqlConnection(CnStr))
            {
                sqlCon.Open();
                try
                {
                    using (SqlTransaction sqlTran = sqlCon.BeginTransaction())
                    {

                        try
                        {
                            rterr = SqlHelper.ExecuteNonQuery(sqlTran, CommandType.StoredProcedure, procedureName, SqlParams);
                            sqlTran.Commit();
                        }
                        catch (Exception ex)
                        {
                            sqlTran.Rollback();
                            throw;
                        }
                    }
                }
                catch (Exception ex)
                {
                    throw;
                }
                finally
                {
                    if (sqlCon != null)
                    {
                        sqlCon.Close();
                    }
                }
            }
            return rterr;
        }



        /// <summary>
        /// Unlike the non-query methods, this read opens no explicit transaction and leaves
        /// connection handling to SqlHelper.
        /// </summary>
        public static DataSet ExecuteDatasetSp(string procedureName)
        {
            return SqlHelper.ExecuteDataset(CnStr, CommandType.StoredProcedure, procedureName);
        }

        /// <summary>
        /// Internal, so only this assembly can call the parameterised stored-procedure read.
        /// </summary>
        internal static DataSet ExecuteDatasetSp(string procedureName, System.Data.SqlClient.SqlParameter[] sqlparam)
        {
            return SqlHelper.ExecuteDataset(CnStr, CommandType.StoredProcedure, procedureName, sqlparam);
        }
    }
}
