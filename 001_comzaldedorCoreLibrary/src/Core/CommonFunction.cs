/*
 * Records a chunked file upload in SQL Server stored procedures and rebuilds the uploaded file on
 * disk from its chunk files. Each database method fills a SqlParameter array, runs one named
 * procedure through DBHandler, and judges success from an output parameter, either the text
 * "inserted"/"updated" or a bit. Database failures are logged and rethrown as the CustomException
 * built by CreateCustomException. In the upload flow, InsertQueue stores the new queue id in the
 * queue_id property and chunk rows are added per queue. StartFileSaving later merges that queue's
 * chunk files into one output file, deletes each chunk, marks chunks and queue complete and
 * records the result with InsertSov_cpdf. App_Initialization must run before anything that reads
 * CommonConstant.Installpath.
 */
using com.zaldedor.CoreLibrary.DAL;
using System;
using System.Collections.Generic;
using System.Text;
using System.Data;
using System.Data.SqlClient;
using System.IO;

namespace com.zaldedor.CoreLibrary.Core
{
    /// <summary>
    /// Apart from the static CommonConstant values it reads and writes, an instance holds only the
    /// queue_id property, which InsertQueue sets; every other method works on its arguments, the
    /// database or the file system.
    /// </summary>
    public class CommonFunction
    {
        /// <summary>
        /// Sends the queue status as its numeric value and returns true only when the procedure
        /// writes back exactly "updated". Any other reply, including an empty one, returns false. A
        /// database error is logged and rethrown as a CustomException built from the
        /// "UpdateDataError" message key.
        /// </summary>
        public bool UpdateQueue(Enums.QueueStatus queueStatus, int queueid)
        {
            try
            {
                SqlParameter[] Param = new SqlParameter[3];
                Param[0] = new SqlParameter("@p_queue_id", queueid);
                // Convert.ToInt16 turns the enum into its underlying number, so the procedure
                // receives a number such as 2 rather than the member name.
                Param[1] = new SqlParameter("@p_status", Convert.ToInt16(queueStatus));
                Param[2] = new SqlParameter("@p_rvalue", "0");
                // Size 100 lets the procedure write back up to 100 characters instead of a size
                // taken from the one-character seed value "0".
                Param[2].Size = 100;
                Param[2].Direction = ParameterDirection.InputOutput;
                DBHandler.ExecuteNonQuerySp("dulsp_file_upload_queue_update", Param);


                // The comparison is exact and case-sensitive; a null or DBNull reply converts to
                // an empty string and so yields false.
                if (Convert.ToString(Param[2].Value) == "updated")
                {
                    return true;
                }
            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                throw CreateCustomException(Enums.levelof_exception.Critical, Enums.LogType.Error, ex, "UpdateDataError");
            }
            return false;
        }

        /// <summary>
        /// Overload that writes the chunk count for a queue rather than its status, with the same
        /// "updated" reply rule and the same logging and rethrow on error.
        /// </summary>
        public bool UpdateQueue(int numberofchunk, int queueid)
        {
            try
            {
                SqlParameter[] Param = new SqlParameter[3];
                Param[0] = new SqlParameter("@p_queue_id", queueid);
                Param[1] = new SqlParameter("@p_number_chunk", numberofchunk);
                Param[2] = new SqlParameter("@p_rvalue", "0");
                Param[2].Size = 100;
                Param[2].Direction = ParameterDirection.InputOutput;
                DBHandler.ExecuteNonQuerySp("dulsp_file_upload_queue_update_numchunk", Param);

                if (Convert.ToString(Param[2].Value) == "updated")
                {
                    return true;
                }
            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                throw CreateCustomException(Enums.levelof_exception.Critical, Enums.LogType.Error, ex, "UpdateDataError");
            }
            return false;
        }

        /// <summary>
        /// Written only by a successful InsertQueue, so it holds the id of the last queue inserted
        /// through this instance; a failed insert leaves the earlier value in place.
        /// </summary>
        public int queue_id { get; set; }

        /// <summary>
        /// Inserts one upload queue row and reads back the new id. Returns true only on the reply
        /// "inserted", and only then updates the queue_id property; the FileQueue argument itself
        /// is not changed.
        /// </summary>
        public bool InsertQueue(FileQueue queue)
        {
            try
            {
                SqlParameter[] Param = new SqlParameter[8];
                Param[0] = new SqlParameter("@p_file_size", queue.file_size);
                Param[1] = new SqlParameter("@p_file_path", queue.file_path);
                Param[2] = new SqlParameter("@p_file_name", queue.file_name);
                Param[3] = new SqlParameter("@p_number_chunk", queue.number_chunk);
                Param[4] = new SqlParameter("@p_status", queue.status);
                // The id goes in and comes back through the same parameter; typing it as Int lets
                // the procedure return the new id through it.
                Param[5] = new SqlParameter("@p_queue_id", queue.queue_id);
                Param[5].SqlDbType = SqlDbType.Int;
                Param[5].Direction = ParameterDirection.InputOutput;
                Param[6] = new SqlParameter("@p_center_name", queue.center_name);
                Param[7] = new SqlParameter("@p_rvalue", "0");
                Param[7].Size = 100;
                Param[7].SqlDbType = SqlDbType.VarChar;
                Param[7].Direction = ParameterDirection.InputOutput;

                DBHandler.ExecuteNonQuerySp("dulsp_file_upload_queue_insert", Param);


                // The id is read only after the procedure reports "inserted"; a DBNull id there
                // would make Convert.ToInt32 throw, which the catch rethrows as a CustomException.
                if (Convert.ToString(Param[7].Value) == "inserted")
                {
                    queue_id = Convert.ToInt32(Param[5].Value);
                    return true;
                }
            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                throw CreateCustomException(Enums.levelof_exception.Critical, Enums.LogType.Error, ex, "UpdateDataError");
            }
            return false;
        }


        /// <summary>
        /// Pings the host named by the "InternetHost" app setting, or the loopback address when the
        /// key is missing. Only an IPStatus.Success reply returns true; a timeout or unreachable
        /// reply returns false. An exception from Ping.Send, such as a host name that cannot be
        /// resolved, is rethrown as a CustomException rather than returning false.
        /// </summary>
        public bool IsInternetConnection()
        {
            System.Net.NetworkInformation.Ping ping = new System.Net.NetworkInformation.Ping();
            try
            {
                System.Net.NetworkInformation.PingReply pingreply = ping.Send(System.Configuration.ConfigurationManager.AppSettings["InternetHost"] ?? "127.0.0.1");
                if (pingreply.Status != System.Net.NetworkInformation.IPStatus.Success)
                {
                    return false;
                }
                return true;
            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                throw CreateCustomException(Enums.levelof_exception.Critical, Enums.LogType.Error, ex, "UpdateDataError");
            }
        }

        /// <summary>
        /// Sets one chunk's status; returns true only on the reply "updated", and rethrows database
        /// errors as a CustomException.
        /// </summary>
        public bool UpdateChunk(Enums.ChunkStatus chunkStatus, int chunk_id)
        {
            try
            {
                SqlParameter[] Param = new SqlParameter[3];
                Param[0] = new SqlParameter("@p_chunk_id", chunk_id);
                Param[1] = new SqlParameter("@p_status", Convert.ToInt16(chunkStatus));
                // The output text starts empty and is typed VarChar explicitly, so its type does
                // not depend on the seed value.
                Param[2] = new SqlParameter("@p_rvalue", string.Empty);
                Param[2].Size = 100;
                Param[2].SqlDbType = SqlDbType.VarChar;
                Param[2].Direction = ParameterDirection.InputOutput;

                DBHandler.ExecuteNonQuerySp("dulsp_chunk_files_Update", Param);


                if (Convert.ToString(Param[2].Value) == "updated")
                {
                    return true;
                }
            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                throw CreateCustomException(Enums.levelof_exception.Critical, Enums.LogType.Error, ex, "UpdateDataError");
            }
            return false;
        }

        /// <summary>
        /// Inserts a chunk row and returns its new id through the ref argument. The caller's
        /// variable changes only when the reply is "inserted"; otherwise it keeps the value passed
        /// in and the method returns false.
        /// </summary>
        public bool InsertChunk(ChunkFiles chunk, ref int chunk_id)
        {
            try
            {
                SqlParameter[] Param = new SqlParameter[7];
                Param[0] = new SqlParameter("@p_queue_id", chunk.queue_id);
                Param[1] = new SqlParameter("@p_file_path", chunk.file_path);
                Param[2] = new SqlParameter("@p_file_name", chunk.file_name);
                Param[3] = new SqlParameter("@p_chunkorder", chunk.chunkorder);
                Param[4] = new SqlParameter("@p_status", chunk.status);
                Param[5] = new SqlParameter("@p_rvalue", "0");
                Param[5].Size = 100;
                Param[5].SqlDbType = SqlDbType.VarChar;
                Param[5].Direction = ParameterDirection.InputOutput;
                // No SqlDbType is set here, so the parameter type is inferred from the int value
                // passed in.
                Param[6] = new SqlParameter("@p_chunk_id", chunk_id);
                Param[6].Direction = ParameterDirection.InputOutput;

                DBHandler.ExecuteNonQuerySp("dulsp_chunk_files_insert", Param);


                if (Convert.ToString(Param[5].Value) == "inserted")
                {
                    chunk_id = Convert.ToInt32(Param[6].Value);
                    return true;
                }
            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                throw CreateCustomException(Enums.levelof_exception.Critical, Enums.LogType.Error, ex, "UpdateDataError");
            }

            return false;
        }


        /// <summary>
        /// Same procedure as the ref overload but without the chunk id parameter, so no new id is
        /// returned; success still needs the reply "inserted".
        /// </summary>
        public bool InsertChunk(ChunkFiles chunk)
        {
            try
            {
                SqlParameter[] Param = new SqlParameter[6];
                Param[0] = new SqlParameter("@p_queue_id", chunk.queue_id);
                Param[1] = new SqlParameter("@p_file_path", chunk.file_path);
                Param[2] = new SqlParameter("@p_file_name", chunk.file_name);
                Param[3] = new SqlParameter("@p_chunkorder", chunk.chunkorder);
                Param[4] = new SqlParameter("@p_status", chunk.status);
                Param[5] = new SqlParameter("@p_rvalue", "0");
                Param[5].Size = 100;
                Param[5].SqlDbType = SqlDbType.VarChar;
                Param[5].Direction = ParameterDirection.InputOutput;

                DBHandler.ExecuteNonQuerySp("dulsp_chunk_files_insert", Param);


                if (Convert.ToString(Param[5].Value) == "inserted")
                {
                    return true;
                }
            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                throw CreateCustomException(Enums.levelof_exception.Critical, Enums.LogType.Error, ex, "UpdateDataError");
            }
            return false;
        }


        /// <summary>
        /// Sends the queue id, status and a data string instead of path, name and order, to the
        /// same insert procedure; returns true only on the reply "inserted".
        /// </summary>
        public bool InsertChunk(ChunkFiles chunkFiles, string data)
        {
            try
            {
                SqlParameter[] Param = new SqlParameter[4];
                Param[0] = new SqlParameter("@p_queue_id", chunkFiles.queue_id);
                Param[1] = new SqlParameter("@p_status", chunkFiles.status);
                Param[2] = new SqlParameter("@p_data", data);
                Param[3] = new SqlParameter("@p_rvalue", string.Empty);
                Param[3].Size = 100;
                Param[3].SqlDbType = SqlDbType.VarChar;
                Param[3].Direction = ParameterDirection.InputOutput;

                DBHandler.ExecuteNonQuerySp("dulsp_chunk_files_insert", Param);


                if (Convert.ToString(Param[3].Value) == "inserted")
                {
                    return true;
                }
            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                throw CreateCustomException(Enums.levelof_exception.Critical, Enums.LogType.Error, ex, "UpdateDataError");
            }
            return false;
        }

        /// <summary>
        /// Fills one FileQueue from the rows for the given id. Each row overwrites the same object,
        /// so only the last row is kept, and with no rows the defaults of a new FileQueue are
        /// returned.
        /// </summary>
        public FileQueue GetFileQueueData(int queue_id)
        {
            FileQueue fileQueue = new FileQueue();
            try
            {
                SqlParameter[] Param = new SqlParameter[1];

                Param[0] = new SqlParameter("@p_queue_id", queue_id);

                // Tables[0] takes the first result set; the procedure must return at least one,
                // even if it has no rows.
                DataTable dt = DBHandler.ExecuteDatasetSp("dulsp_file_upload_queue_select_individual", Param).Tables[0];

                foreach (DataRow dr in dt.Rows)
                {
                    fileQueue.queue_id = Convert.ToInt32(dr["queue_id"]);
                    // Convert.ToInt32 throws for a DBNull or a value outside the int range; the
                    // catch turns that into a CustomException.
                    fileQueue.file_size = Convert.ToInt32(dr["file_size"]);
                    fileQueue.file_name = Convert.ToString(dr["file_name"]);
                    fileQueue.file_path = Convert.ToString(dr["file_path"]);
                    fileQueue.number_chunk = Convert.ToInt32(dr["number_chunk"]);
                    fileQueue.status = Convert.ToInt32(dr["status"]);
                    // A DBNull createddate makes Convert.ToDateTime throw, so every row must carry
                    // a date.
                    fileQueue.createddate = Convert.ToDateTime(dr["createddate"]);
                    fileQueue.center_name = Convert.ToString(dr["center_name"]);
                }
            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                throw CreateCustomException(Enums.levelof_exception.Critical, Enums.LogType.Error, ex, "UpdateDataError");

            }

            return fileQueue;
        }

        /// <summary>
        /// Fills one ChunkFiles from the rows of dulsp_chunk_files_select_Individual. Only the last
        /// row read is kept, and no rows leaves the defaults.
        /// </summary>
        public ChunkFiles GetChunkDataIndividual(int chunk_id)
        {
            ChunkFiles chunkdata = new ChunkFiles();
            try
            {
                SqlParameter[] Param = new SqlParameter[1];

                Param[0] = new SqlParameter("@p_chunk_id", chunk_id);

                // Same single-result-set rule as GetFileQueueData: Tables[0] must exist, and any
                // failed column conversion is rethrown as a CustomException.
                DataTable dt = DBHandler.ExecuteDatasetSp("dulsp_chunk_files_select_Individual", Param).Tables[0];
                foreach (DataRow dr in dt.Rows)
                {
                    chunkdata.chunk_id = Convert.ToInt32(dr["chunk_id"]);
                    chunkdata.queue_id = Convert.ToInt32(dr["queue_id"]);
                    chunkdata.file_name = Convert.ToString(dr["file_name"]);
                    chunkdata.file_path = Convert.ToString(dr["file_path"]);
                    chunkdata.status = Convert.ToInt32(dr["status"]);
                    chunkdata.createddate = Convert.ToDateTime(dr["createddate"]);
                    chunkdata.chunkorder = Convert.ToInt32(dr["chunkorder"]);
                }

            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                throw CreateCustomException(Enums.levelof_exception.Critical, Enums.LogType.Error, ex, "UpdateDataError");

            }
            return chunkdata;
        }

        /// <summary>
        /// Returns every chunk row of one queue, one new object per row, in the order the procedure
        /// returns them. With no rows the list is empty, not null. StartFileSaving merges chunk
        /// files in this order.
        /// </summary>
        public List<ChunkFiles> GetChunkData(int queue_id)
        {
            List<ChunkFiles> chunkfiles = new List<ChunkFiles>();
            try
            {
                SqlParameter[] Param = new SqlParameter[1];

                Param[0] = new SqlParameter("@p_queue_id", queue_id);

                DataTable dt = DBHandler.ExecuteDatasetSp("dulsp_chunk_files_select_queueid", Param).Tables[0];
                ChunkFiles chunkdata;
                foreach (DataRow dr in dt.Rows)
                {
                    chunkdata = new ChunkFiles();
                    chunkdata.chunk_id = Convert.ToInt32(dr["chunk_id"]);
                    chunkdata.queue_id = Convert.ToInt32(dr["queue_id"]);
                    chunkdata.file_name = Convert.ToString(dr["file_name"]);
                    chunkdata.file_path = Convert.ToString(dr["file_path"]);
                    chunkdata.status = Convert.ToInt32(dr["status"]);
                    chunkdata.createddate = Convert.ToDateTime(dr["createddate"]);
                    chunkdata.chunkorder = Convert.ToInt32(dr["chunkorder"]);
                    chunkfiles.Add(chunkdata);
                }
                // TrimExcess only shrinks the list's capacity to its count; contents and order are
                // unchanged.
                chunkfiles.TrimExcess();
            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                throw CreateCustomException(Enums.levelof_exception.Critical, Enums.LogType.Error, ex, "UpdateDataError");
            }
            return chunkfiles;
        }

        /// <summary>
        /// Returns the chunks of one queue that are in the given status, in the procedure's row
        /// order.
        /// </summary>
        public List<ChunkFiles> GetChunkData(int queue_id, Enums.ChunkStatus chunkstatus)
        {
            List<ChunkFiles> chunkfiles = new List<ChunkFiles>();
            try
            {
                SqlParameter[] Param = new SqlParameter[2];

                Param[0] = new SqlParameter("@p_queue_id", queue_id);
                // The enum itself is the value here, not Convert.ToInt16 of it; SqlParameter
                // infers the parameter type from the enum's underlying type.
                Param[1] = new SqlParameter("@p_status", chunkstatus);

                DataTable dt = DBHandler.ExecuteDatasetSp("dulsp_chunk_files_select_queueid_status", Param).Tables[0];
                ChunkFiles chunkdata;
                foreach (DataRow dr in dt.Rows)
                {
                    chunkdata = new ChunkFiles();
                    chunkdata.chunk_id = Convert.ToInt32(dr["chunk_id"]);
                    chunkdata.queue_id = Convert.ToInt32(dr["queue_id"]);
                    chunkdata.file_name = Convert.ToString(dr["file_name"]);
                    chunkdata.file_path = Convert.ToString(dr["file_path"]);
                    chunkdata.status = Convert.ToInt32(dr["status"]);
                    chunkdata.createddate = Convert.ToDateTime(dr["createddate"]);
                    chunkdata.chunkorder = Convert.ToInt32(dr["chunkorder"]);
                    chunkfiles.Add(chunkdata);
                }
                chunkfiles.TrimExcess();
            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                throw CreateCustomException(Enums.levelof_exception.Critical, Enums.LogType.Error, ex, "UpdateDataError");
            }
            return chunkfiles;
        }

        /// <summary>
        /// Returns a queue's chunks in the given status through the service-specific procedure; the
        /// status is sent first as a 16-bit number, then the queue id.
        /// </summary>
        public List<ChunkFiles> GetChunkDataForService(Enums.ChunkStatus status, int qId)
        {
            List<ChunkFiles> chunkfiles = new List<ChunkFiles>();
            try
            {
                SqlParameter[] Param = new SqlParameter[2];
                Param[0] = new SqlParameter("@p_status", Convert.ToInt16(status));
                Param[1] = new SqlParameter("@p_queue_id", qId);

                DataTable dt = DBHandler.ExecuteDatasetSp("dulsp_chunk_files_select_forService", Param).Tables[0];
                ChunkFiles chunkdata;
                foreach (DataRow dr in dt.Rows)
                {
                    chunkdata = new ChunkFiles();
                    chunkdata.chunk_id = Convert.ToInt32(dr["chunk_id"]);
                    chunkdata.queue_id = Convert.ToInt32(dr["queue_id"]);
                    chunkdata.file_name = Convert.ToString(dr["file_name"]);
                    chunkdata.file_path = Convert.ToString(dr["file_path"]);
                    chunkdata.status = Convert.ToInt32(dr["status"]);
                    chunkdata.createddate = Convert.ToDateTime(dr["createddate"]);
                    chunkdata.chunkorder = Convert.ToInt32(dr["chunkorder"]);
                    chunkfiles.Add(chunkdata);
                }
                chunkfiles.TrimExcess();

            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                throw CreateCustomException(Enums.levelof_exception.Critical, Enums.LogType.Error, ex, "UpdateDataError");
            }

            return chunkfiles;
        }


        /// <summary>
        /// Returns chunks in the given status across all queues, since no queue id is sent.
        /// </summary>
        public List<ChunkFiles> GetChunkData(Enums.ChunkStatus status)
        {
            List<ChunkFiles> chunkfiles = new List<ChunkFiles>();
            try
            {
                SqlParameter[] Param = new SqlParameter[1];

                Param[0] = new SqlParameter("@p_status", Convert.ToInt16(status));

                DataTable dt = DBHandler.ExecuteDatasetSp("dulsp_chunk_files_select", Param).Tables[0];
                ChunkFiles chunkdata;
                foreach (DataRow dr in dt.Rows)
                {
                    chunkdata = new ChunkFiles();
                    chunkdata.chunk_id = Convert.ToInt32(dr["chunk_id"]);
                    chunkdata.queue_id = Convert.ToInt32(dr["queue_id"]);
                    chunkdata.file_name = Convert.ToString(dr["file_name"]);
                    chunkdata.file_path = Convert.ToString(dr["file_path"]);
                    chunkdata.status = Convert.ToInt32(dr["status"]);
                    chunkdata.createddate = Convert.ToDateTime(dr["createddate"]);
                    chunkdata.chunkorder = Convert.ToInt32(dr["chunkorder"]);
                    chunkfiles.Add(chunkdata);
                }
                chunkfiles.TrimExcess();

            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                throw CreateCustomException(Enums.levelof_exception.Critical, Enums.LogType.Error, ex, "UpdateDataError");
            }

            return chunkfiles;
        }

        /// <summary>
        /// Strips stepback + 1 trailing backslash segments from the path and adds a backslash.
        /// Example: "C:\a\b\c\app.dll" with stepback 2 loops three times, giving "C:\a\b\c",
        /// "C:\a\b", then "C:\a", and returns "C:\a\". When no backslash is left, LastIndexOf
        /// returns -1 and Substring throws ArgumentOutOfRangeException; forward-slash paths hit
        /// this at once.
        /// </summary>
        public string GetInstallPath(string path, int stepback)
        {
            for (int i = 0; i <= stepback; i++)
            {
                path = path.Substring(0, path.LastIndexOf("\\"));
            }
            return path + "\\";
        }

        public void App_Initialization()
        {
            // GetCallingAssembly is the assembly whose code called App_Initialization. Stepback 2
            // removes the file name and two folders above it.
            CommonConstant.Installpath = GetInstallPath(System.Reflection.Assembly.GetCallingAssembly().Location, 2);
        }

        /// <summary>
        /// Merges all chunk files of a queue into one file, then records the result. Any exception
        /// is logged and returns false instead of being rethrown. Chunk files already deleted and
        /// statuses already updated before the failure stay that way.
        /// </summary>
        public bool StartFileSaving(int queueid)
        {
            try
            {
                List<ChunkFiles> chunkfiles = GetChunkData(queueid);
                // An empty chunk list makes chunkfiles[0] throw, which the catch turns into a
                // false result. The merged file takes the first chunk's file_name under
                // CommonConstant.UserDefinePath.
                string finalfilename = CommonConstant.UserDefinePath + chunkfiles[0].file_name;
                // Chunks are written in the order the stored procedure returns their rows; this
                // method does not sort them by chunkorder. If the target file already exists it is
                // overwritten, not appended to.
                using (FileStream outputstream = new FileStream(finalfilename, FileMode.Create, FileAccess.Write))
                {
                    foreach (ChunkFiles chunk in chunkfiles)
                    {
                        string inputfile = chunk.file_path;
                        using (FileStream inputstream = new FileStream(inputfile, FileMode.Open, FileAccess.Read))
                        {
                            // The buffer is the whole chunk length, so a chunk is normally copied
                            // in one read. For an empty chunk the buffer has length 0, Read
                            // returns 0 and nothing is written.
                            byte[] buffer = new byte[inputstream.Length];
                            int size;
                            while ((size = inputstream.Read(buffer, 0, buffer.Length)) > 0)
                            {
                                outputstream.Write(buffer, 0, size);
                            }
                            inputstream.Close();
                            inputstream.Dispose();
                        }
                        // A chunk file is deleted and marked complete only after its bytes are
                        // copied. A failed delete is only logged by FileDelete, and a false result
                        // from UpdateChunk is not checked.
                        FileDelete(chunk.file_path);
                        UpdateChunk(Enums.ChunkStatus.UPLOADEDCOMPLETED, chunk.chunk_id);
                    }
                    outputstream.Close();
                    outputstream.Dispose();

                }

                // The queue is marked complete only after every chunk has been copied and the
                // output stream has been closed.
                UpdateQueue(Enums.QueueStatus.UPLOADINGPROCESSCOMPLETED, queueid);
                // The queue row is read again for its center_name, which goes on the SOV_CPDF
                // record with sync_status 0 and form_type_id 1.
                FileQueue fileQueue = GetFileQueueData(queueid);
                SOV_CPDF sovcpdf = new SOV_CPDF();
                sovcpdf.cpdf_full_filename = finalfilename;
                sovcpdf.sync_status = 0;
                sovcpdf.center_name = fileQueue.center_name;
                sovcpdf.form_type_id = 1;
                InsertSov_cpdf(sovcpdf);
                return true;

            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                return false;
            }
        }

        /// <summary>
        /// Inserts an SOV_CPDF row and returns true only on the reply "inserted". Parameters are
        /// built before the try, so errors while building them are thrown as they are; database
        /// errors are rethrown with the "InsertDataError" message key.
        /// </summary>
        public bool InsertSov_cpdf(SOV_CPDF sovcpdf)
        {
            SqlParameter[] Param = new SqlParameter[5];
            Param[0] = new SqlParameter("@p_cpdf_full_filename", sovcpdf.cpdf_full_filename);
            Param[1] = new SqlParameter("@p_form_type_id", sovcpdf.form_type_id);
            Param[2] = new SqlParameter("@p_status", sovcpdf.sync_status);
            Param[3] = new SqlParameter("@p_center_name", sovcpdf.center_name);
            Param[4] = new SqlParameter("@p_rvalue", "0");
            Param[4].Size = 100;
            Param[4].SqlDbType = SqlDbType.VarChar;
            Param[4].Direction = ParameterDirection.InputOutput;

            try
            {
                DBHandler.ExecuteNonQuerySp("ssp_insert_crtb_sov", Param);
                if (Convert.ToString(Param[4].Value) == "inserted")
                {
                    return true;
                }
            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                throw CreateCustomException(Enums.levelof_exception.Critical, Enums.LogType.Error, ex, "InsertDataError");
            }
            return false;
        }

        /// <summary>
        /// Returns true when the file cannot be opened for reading for any reason, including a
        /// missing file or denied access, not only a lock held by another process. Returns false
        /// when the open succeeds; the stream is then closed in finally.
        /// </summary>
        public bool CheckIfFileIsBeingUsed(string fileName)
        {
            FileStream stream = null;
            try
            {
                stream = new FileStream(fileName, FileMode.Open, FileAccess.Read);
            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                return true;
            }
            finally
            {
                if (stream != null)
                {
                    stream.Flush();
                    stream.Close();
                    stream.Dispose();
                }
            }
            return false;
        }

        /// <summary>
        /// Appends the whole input file to the output file, creating the output when it does not
        /// exist. Each call adds the input bytes once more at the end. Exceptions are not caught
        /// here and reach the caller.
        /// </summary>
        public void SaveFile(string inputfile, string outputfile)
        {
            using (FileStream outputstream = File.Exists(outputfile) ? File.Open(outputfile, FileMode.Append) : File.Create(outputfile))
            {
                using (FileStream inputstream = File.OpenRead(inputfile))
                {
                    byte[] buffer = new byte[inputstream.Length];
                    int size;
                    while ((size = inputstream.Read(buffer, 0, buffer.Length)) > 0)
                    {
                        outputstream.Write(buffer, 0, size);
                    }
                    inputstream.Close();
                    inputstream.Dispose();
                }
                outputstream.Close();
                outputstream.Dispose();
            }
        }

        /// <summary>
        /// Gives the same result as SaveFile through one FileStream constructor. FileMode.Append is
        /// accepted only with FileAccess.Write, so the access must stay Write. Exceptions propagate
        /// to the caller.
        /// </summary>
        public void SaveFiles(string inputfile, string outputfile)
        {
            using (FileStream outputstream = new FileStream(outputfile, File.Exists(outputfile) ? FileMode.Append : FileMode.Create, FileAccess.Write))
            {
                using (FileStream inputstream = new FileStream(inputfile, FileMode.Open, FileAccess.Read))
                {
                    byte[] buffer = new byte[inputstream.Length];
                    int size;
                    while ((size = inputstream.Read(buffer, 0, buffer.Length)) > 0)
                    {
                        outputstream.Write(buffer, 0, size);
                    }
                    inputstream.Close();
                    inputstream.Dispose();
                }
                outputstream.Close();
                outputstream.Dispose();
            }
        }

        /// <summary>
        /// Deletes a file and logs any error without rethrowing, so a failed delete never stops the
        /// caller. File.Delete does not throw for a missing file.
        /// </summary>
        private void FileDelete(string filename)
        {
            try
            {
                File.Delete(filename);
            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
            }
        }

        /// <summary>
        /// Asks ddlsp_isuploadcompleted about a queue and status. Returns true only when the first
        /// row's "count" column equals exactly 1; no rows or any other count gives false.
        /// </summary>
        private bool IsDBValid(int queueid, Enums.ChunkStatus status)
        {
            try
            {
                SqlParameter[] Param = new SqlParameter[2];

                Param[0] = new SqlParameter("@p_queue_id", queueid);
                Param[1] = new SqlParameter("@p_status", Convert.ToInt16(status));

                DataTable dt = DBHandler.ExecuteDatasetSp("ddlsp_isuploadcompleted", Param).Tables[0];

                if (dt != null && dt.Rows.Count >= 1)
                {
                    if (Convert.ToInt16(dt.Rows[0]["count"]) == 1)
                    {
                        return true;
                    }
                }
            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                throw CreateCustomException(Enums.levelof_exception.Critical, Enums.LogType.Error, ex, "UpdateDataError");
            }
            return false;
        }

        /// <summary>
        /// Lists queues through the service procedure, which takes no parameters, hence the empty
        /// array. Returns an empty list when no rows come back.
        /// </summary>
        public List<FileQueue> GetFileQueueData()
        {
            List<FileQueue> fileQueues = new List<FileQueue>();
            try
            {
                SqlParameter[] Param = new SqlParameter[0];

                DataTable dt = DBHandler.ExecuteDatasetSp("dulsp_file_upload_queue_select_ForService", Param).Tables[0];
                FileQueue fileQueue;
                foreach (DataRow dr in dt.Rows)
                {
                    fileQueue = new FileQueue();
                    fileQueue.queue_id = Convert.ToInt32(dr["queue_id"]);
                    fileQueue.file_size = Convert.ToInt32(dr["file_size"]);
                    fileQueue.file_name = Convert.ToString(dr["file_name"]);
                    fileQueue.file_path = Convert.ToString(dr["file_path"]);
                    fileQueue.number_chunk = Convert.ToInt32(dr["number_chunk"]);
                    fileQueue.status = Convert.ToInt32(dr["status"]);
                    fileQueue.createddate = Convert.ToDateTime(dr["createddate"]);
                    fileQueue.center_name = Convert.ToString(dr["center_name"]);
                    fileQueues.Add(fileQueue);
                }
                fileQueues.TrimExcess();
            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                throw CreateCustomException(Enums.levelof_exception.Critical, Enums.LogType.Error, ex, "UpdateDataError");
            }

            return fileQueues;
        }


        /// <summary>
        /// Lists queues in the given status; as in the status overload of GetChunkData, the enum is
        /// passed directly and its parameter type comes from the underlying type.
        /// </summary>
        public List<FileQueue> GetFileQueueData(Enums.QueueStatus queueStatus)
        {
            List<FileQueue> fileQueues = new List<FileQueue>();
            try
            {
                SqlParameter[] Param = new SqlParameter[1];
                Param[0] = new SqlParameter("@p_status", queueStatus);
                DataTable dt = DBHandler.ExecuteDatasetSp("dulsp_file_upload_queue_select", Param).Tables[0];
                FileQueue fileQueue;
                foreach (DataRow dr in dt.Rows)
                {
                    fileQueue = new FileQueue();
                    fileQueue.queue_id = Convert.ToInt32(dr["queue_id"]);
                    fileQueue.file_size = Convert.ToInt32(dr["file_size"]);
                    fileQueue.file_name = Convert.ToString(dr["file_name"]);
                    fileQueue.file_path = Convert.ToString(dr["file_path"]);
                    fileQueue.number_chunk = Convert.ToInt32(dr["number_chunk"]);
                    fileQueue.status = Convert.ToInt32(dr["status"]);
                    fileQueue.createddate = Convert.ToDateTime(dr["createddate"]);
                    fileQueue.center_name = Convert.ToString(dr["center_name"]);
                    fileQueues.Add(fileQueue);
                }
                fileQueues.TrimExcess();
            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                throw CreateCustomException(Enums.levelof_exception.Critical, Enums.LogType.Error, ex, "UpdateDataError");
            }

            return fileQueues;
        }

        /// <summary>
        /// Passes UPLOADINGPROCESSCOMPLETED as the status to dulsp_file_upload_queue_notstatus;
        /// which rows come back is decided by that procedure.
        /// </summary>
        public List<FileQueue> GetFileQueueDataNotCompleted()
        {
            List<FileQueue> fileQueues = new List<FileQueue>();
            try
            {
                Enums.QueueStatus status = Enums.QueueStatus.UPLOADINGPROCESSCOMPLETED;
                SqlParameter[] Param = new SqlParameter[1];
                Param[0] = new SqlParameter("@p_status", status);
                DataTable dt = DBHandler.ExecuteDatasetSp("dulsp_file_upload_queue_notstatus", Param).Tables[0];
                FileQueue fileQueue;
                foreach (DataRow dr in dt.Rows)
                {
                    fileQueue = new FileQueue();
                    fileQueue.queue_id = Convert.ToInt32(dr["queue_id"]);
                    fileQueue.file_size = Convert.ToInt32(dr["file_size"]);
                    fileQueue.file_name = Convert.ToString(dr["file_name"]);
                    fileQueue.file_path = Convert.ToString(dr["file_path"]);
                    fileQueue.number_chunk = Convert.ToInt32(dr["number_chunk"]);
                    fileQueue.status = Convert.ToInt32(dr["status"]);
                    fileQueue.createddate = Convert.ToDateTime(dr["createddate"]);
                    fileQueue.center_name = Convert.ToString(dr["center_name"]);
                    fileQueues.Add(fileQueue);
                }
                fileQueues.TrimExcess();
            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                throw CreateCustomException(Enums.levelof_exception.Critical, Enums.LogType.Error, ex, "UpdateDataError");
            }

            return fileQueues;
        }

        /// <summary>
        /// Creates or truncates the file and writes the bytes while their range is locked against
        /// other processes. Errors are rethrown as a CustomException after finally flushes, unlocks
        /// and closes the stream.
        /// </summary>
        public void SaveTempFile(string filepath, byte[] bytes)
        {
            FileStream filestream = null;
            try
            {
                filestream = new FileStream(filepath, FileMode.Create, FileAccess.Write);
                // The lock is taken before writing; a locked range may extend past the current end
                // of the file, which is empty at this point.
                filestream.Lock(0, bytes.Length);
                filestream.Write(bytes, 0, bytes.Length);
            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                throw CreateCustomException(Enums.levelof_exception.Critical, Enums.LogType.Error, ex, "UpdateDataError");
            }
            finally
            {
                if (filestream != null)
                {
                    filestream.Flush();
                    // Unlock must name exactly the range that was locked, so it reuses the same
                    // offset and length.
                    filestream.Unlock(0, bytes.Length);
                    filestream.Close();
                    filestream.Dispose();
                }
            }
        }

        /// <summary>
        /// Reads the whole file under a range lock and returns it as Base64. For example, the three
        /// bytes 01 02 03 give "AQID". On any error it logs and returns whatever finaldata holds,
        /// an empty string if the failure came before encoding, instead of throwing.
        /// </summary>
        public string BinaryToString(string filepath)
        {
            string finaldata = string.Empty;
            FileStream filestream = null;
            byte[] bytes = null;
            try
            {
                // Opened for read and write: Mono locks a range only on a stream that may write.
                filestream = new FileStream(filepath, FileMode.Open, FileAccess.ReadWrite);
                // The buffer is sized to the whole file, so the file is held in memory once as
                // bytes and again as Base64 text.
                bytes = new byte[filestream.Length];
                filestream.Lock(0, bytes.Length);
                filestream.Read(bytes, 0, bytes.Length);
                finaldata = Convert.ToBase64String(bytes);
            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
            }
            finally
            {
                if (filestream != null)
                {
                    filestream.Flush();
                    filestream.Unlock(0, bytes.Length);
                    filestream.Close();
                    filestream.Dispose();
                }
            }
            return finaldata;
        }

        /// <summary>
        /// Asks the database, not the disk, whether a file name is already recorded; the answer
        /// comes back in a bit output parameter.
        /// </summary>
        public bool IsFileExists(string filename)
        {
            try
            {
                SqlParameter[] Param = new SqlParameter[2];
                Param[0] = new SqlParameter("@p_file_name", filename);
                Param[1] = new SqlParameter("@p_rvalue", false);
                // The output starts as false and is typed Bit, so the procedure's reply converts
                // straight to a bool.
                Param[1].SqlDbType = SqlDbType.Bit;
                Param[1].Direction = ParameterDirection.InputOutput;

                DBHandler.ExecuteNonQuerySp("dulsp_isfileexists", Param);

                // A DBNull reply makes Convert.ToBoolean throw; the catch rethrows that as a
                // CustomException.
                if (Convert.ToBoolean(Param[1].Value))
                {
                    return true;
                }
            }
            catch (Exception ex)
            {
                Logs.Write(ex.ToString() + ex.StackTrace.ToString());
                throw CreateCustomException(Enums.levelof_exception.Critical, Enums.LogType.Error, ex, "UpdateDataError");
            }
            return false;
        }

        /// <summary>
        /// Turns a message key into text through CustomMessage.GetString, logs that text with the
        /// log type and exception, and returns a new CustomException without throwing it; callers
        /// throw the result. Callers also log the raw exception first, so each failure appears
        /// twice in the log. Being static, it can be used without an instance.
        /// </summary>
        public static CustomException CreateCustomException(Enums.levelof_exception levelofexception, Enums.LogType logtype, Exception exception, string Value)
        {
            CustomMessage custommessage = new CustomMessage();
            Logs.Write(custommessage.GetString(Value), logtype, exception);
            return new CustomException(levelofexception, logtype, exception, custommessage.GetString(Value));
        }

        /// <summary>
        /// True only when IsDBValid reports a count of exactly 1 for the queue and the
        /// UPLOADEDCOMPLETED chunk status.
        /// </summary>
        public bool IsUploadCompleted(int queue_id)
        {
            return IsDBValid(queue_id, Enums.ChunkStatus.UPLOADEDCOMPLETED);
        }

        /// <summary>
        /// Creates the folder and any missing parent folders; when the folder already exists the
        /// Exists check skips the call.
        /// </summary>
        public static void Mkdir(string folderName)
        {
            if (!Directory.Exists(folderName))
                Directory.CreateDirectory(folderName);
        }

    }
}
