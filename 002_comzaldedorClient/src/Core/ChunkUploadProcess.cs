/*
 * Uploads one chunk file to the remote web service and, once every chunk of its queue is done,
 * asks the service to merge the queue. StartThread waits for the service to answer, then
 * StartUploading converts the chunk to the proxy type and sends its file contents. On a confirmed
 * upload, UploadingCompleted marks the chunk locally, deletes its file and checks whether the
 * queue is finished. The completed event is static, so each subscriber hears about queues finished
 * by any instance.
 */
using System;
using com.zaldedor.CoreLibrary.Core;
using com.zaldedor.Client.services;

namespace com.zaldedor.Client.Core
{
    public class ChunkUploadProcess
    {
        /// <summary>
        /// Starting with an empty delegate lets Invoke run with no subscribers and never meet null.
        /// </summary>
        public static event EventHandler completed = delegate { };
        public void StartThread(object chunk)
        {
            if (chunk != null)
            {
                int count = 0;
                // Each check uses a new ServiceHandler. After 31 failed checks count reaches 31,
                // which is over 30, so the method logs and gives up without uploading.
                while (!new ServiceHandler().IsServiceAlive())
                {
                    count++;
                    if (count > 30)
                    {
                        Logs.Write("ChunkUploadProcess", "StartThread(object chunk)", com.zaldedor.CoreLibrary.Core.Enums.LogType.Info, "Service Connection failed");
                        return;
                    }
                }

                // The argument must be a CoreLibrary ChunkFiles; any other type throws
                // InvalidCastException here.
                StartUploading((com.zaldedor.CoreLibrary.Core.ChunkFiles)chunk);
            }
            else
            {
                Logs.Write("No records found - " + System.Reflection.MethodInfo.GetCurrentMethod().Name + "(object chunk)");
            }
        }
        /// <summary>
        /// The library and the service proxy each define their own ChunkFiles, so the eight fields
        /// are copied one by one.
        /// </summary>
        private services.ChunkFiles ConvertToServiceChunkFile(CoreLibrary.Core.ChunkFiles chunkfile)
        {

            return new services.ChunkFiles
            {
                chunk_id = chunkfile.chunk_id,
                queue_id = chunkfile.queue_id,
                file_name = chunkfile.file_name,
                file_path = chunkfile.file_path,
                status = chunkfile.status,
                chunkorder = chunkfile.chunkorder,
                createddate = chunkfile.createddate,
                modifydate = chunkfile.modifydate
            };
        }
        private CoreLibrary.Core.ChunkFiles ConvertToChunkFile(services.ChunkFiles chunkfile)
        {

            return new CoreLibrary.Core.ChunkFiles
            {
                chunk_id = chunkfile.chunk_id,
                queue_id = chunkfile.queue_id,
                file_name = chunkfile.file_name,
                file_path = chunkfile.file_path,
                status = chunkfile.status,
                chunkorder = chunkfile.chunkorder,
                createddate = chunkfile.createddate,
                modifydate = chunkfile.modifydate
            };
        }
        private void StartUploading(CoreLibrary.Core.ChunkFiles chunk)
        {

            Service serice = new Service();


            services.DataDL_RequestOfChunkFiles request = new services.DataDL_RequestOfChunkFiles();
            request.Request = ConvertToServiceChunkFile(chunk);
            // The enum is mapped by its number. The proxy has FILEQUEUE as 0 and CHUNKFILE as 1,
            // so this only yields CHUNKFILE if the library's CHUNKFILE is also 1.
            request.requestType = (RequestType)(Convert.ToInt16(com.zaldedor.CoreLibrary.Core.Enums.RequestType.CHUNKFILE));
            // Data carries the string that BinaryToString builds from the chunk file at file_path.
            request.Data = new CoreLibrary.Core.CommonFunction().BinaryToString(chunk.file_path);
            services.DataDL_ResponseOfChunkFiles response = new services.DataDL_ResponseOfChunkFiles();
            try
            {
                // If this call throws, the catch only logs, and the chunk's status and file stay
                // as they were.
                response = serice.ChunkUploadProcess(request);
                if (response.IsUploaded == true)
                {
                    UploadingCompleted(response.Response, chunk);
                }
                else
                {
                    // A refused upload ends here silently, with no log and no status change.
                    return;
                }


            }
            catch (Exception ex)
            {
                Logs.Write("Consolidate Failed. - " + System.Reflection.MethodInfo.GetCurrentMethod().Name);
            }
        }
        private void UploadingCompleted(services.ChunkFiles chunkfile, com.zaldedor.CoreLibrary.Core.ChunkFiles chunk)
        {
            Service service = new Service();
            // Order: the service confirms the chunk first, then the chunk is marked
            // UPLOADEDCOMPLETED, then its file is removed.
            if (service.UploadingCompleted(chunkfile.chunk_id) == true)
            {
                new CoreLibrary.Core.CommonFunction().UpdateChunk(CoreLibrary.Core.Enums.ChunkStatus.UPLOADEDCOMPLETED, chunk.chunk_id);
                System.IO.File.Delete(chunk.file_path);
                // Unless the queue is reported complete, the method ends after this chunk's
                // cleanup and consolidation does not run.
                if (new CoreLibrary.Core.CommonFunction().IsUploadCompleted(chunkfile.queue_id) == true)
                {
                    // The queue is marked UPLOADINGPROCESSCOMPLETED and completed is raised only after the merge
                    // succeeds.
                    if (service.ConsolidateFiles(chunkfile.queue_id) == true)
                    {
                        new CoreLibrary.Core.CommonFunction().UpdateQueue(CoreLibrary.Core.Enums.QueueStatus.UPLOADINGPROCESSCOMPLETED, chunk.queue_id);
                        completed.Invoke(this, new EventArgs());
                    }
                    else
                    {
                        return;
                    }
                }
            }
        }
        /// <summary>
        /// Marks the chunk UPLOADEDCOMPLETED without contacting the service or deleting the file.
        /// </summary>
        private void ProcessCompleted(int chunk_id)
        {
            new CoreLibrary.Core.CommonFunction().UpdateChunk(CoreLibrary.Core.Enums.ChunkStatus.UPLOADEDCOMPLETED, chunk_id);
        }

    }
}
