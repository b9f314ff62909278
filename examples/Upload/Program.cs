// Example: the caller's part of a chunked upload. Queues a file with 001, splits it into chunk files
// registered in the queue, and sends each chunk through 002 to the upload service, which joins them.
// Usage: Upload.exe <file> [folder where the service keeps joined files, to compare with the original]
using System;
using System.Configuration;
using System.IO;
using System.Linq;
using com.zaldedor.Client.Core;
using com.zaldedor.CoreLibrary.Core;
using com.zaldedor.CoreLibrary.DAL;

namespace Upload
{
    static class Program
    {
        static int Main(string[] args)
        {
            var settings = ConfigurationManager.AppSettings;
            DBHandler.CnStr = settings[StringConstant.Cnstr];
            string temp = Path.GetFullPath(settings[StringConstant.TempPath]);
            Directory.CreateDirectory(temp);
            CommonConstant.UserDataFolder = temp + Path.DirectorySeparatorChar;
            int chunkSize = int.Parse(settings[StringConstant.Maxsizeofchunk]);

            // With no argument, args[0] throws; the whole file is held in memory.
            string file = Path.GetFullPath(args[0]);
            byte[] bytes = File.ReadAllBytes(file);
            // Ceiling division: 2,500 bytes with chunkSize 1,000 gives (2500 + 999) / 1000 = 3
            // chunks; an empty file still gets one empty chunk.
            int count = Math.Max(1, (bytes.Length + chunkSize - 1) / chunkSize);
            var common = new CommonFunction();
            var queue = new FileQueue { file_size = bytes.Length, file_name = Path.GetFileName(file), file_path = file,
                number_chunk = count, status = (int)Enums.QueueStatus.NEW, center_name = Environment.MachineName };
            if (!common.InsertQueue(queue)) { Console.WriteLine("The file could not be queued."); return 1; }
            // The id the chunks are filed under is read from common right after InsertQueue.
            int queueId = common.queue_id;

            // ToList writes and registers every chunk now, in order, before the queue is marked as
            // uploading; a lazy query would repeat this on each enumeration.
            var chunks = Enumerable.Range(0, count).Select(i =>
            {
                var chunk = new ChunkFiles { queue_id = queueId, file_name = queue.file_name, chunkorder = i, status = (int)Enums.ChunkStatus.NEW,
                    file_path = Path.Combine(temp, queue.file_name + "." + queueId + "." + i + StringConstant.TempExtention) };
                // Chunk i takes bytes from i * chunkSize onward, at most chunkSize of them, so
                // with 2,500 bytes the last chunk holds 500.
                File.WriteAllBytes(chunk.file_path, bytes.Skip(i * chunkSize).Take(chunkSize).ToArray());
                // chunk_id is filled by reference, so each chunk carries its database id into the
                // upload.
                common.InsertChunk(chunk, ref chunk.chunk_id);
                return chunk;
            }).ToList();
            common.UpdateQueue(Enums.QueueStatus.UNDERUPLOADINGPROCESS, queueId);

            bool done = false;
            // The handler is attached before any chunk starts, so an early completion is caught;
            // done is read only once, after the loop.
            ChunkUploadProcess.completed += (s, e) => done = true;
            foreach (ChunkFiles chunk in chunks)
                new ChunkUploadProcess().StartThread(chunk);

            Console.WriteLine("Queue " + queueId + ": " + count + " chunk(s), " + (done ? "uploaded and joined" : "not completed")
                + ", status " + (Enums.QueueStatus)common.GetFileQueueData(queueId).status);
            if (done && args.Length > 1)
            {
                bool same = File.ReadAllBytes(Path.Combine(args[1], queue.file_name)).SequenceEqual(bytes);
                Console.WriteLine(same ? "The joined file equals the original." : "The joined file differs from the original.");
                return same ? 0 : 1;
            }
            return done ? 0 : 1;
        }
    }
}
