/*
 * Runs one upload from start to finish. It queues a file of 7 bytes as two chunk files, records
 * the queue and its chunks in the database, and passes each chunk to ChunkUploadProcess. It then
 * checks that completion was raised once, that the last chunk file is gone, that the queue has the
 * completed status, and that the service joined the chunks into "one-two". The static completed
 * handler is attached only around the uploads.
 */
using System;
using System.Configuration;
using System.IO;
using com.zaldedor.Client.Core;
using com.zaldedor.CoreLibrary.Core;
using com.zaldedor.CoreLibrary.DAL;
using Xunit;

namespace Client.Tests
{
    // 002's upload of a queued file's chunks to the service stand-in of stubs/Gateways, with 001's
    // bookkeeping in the database fileupload behind the SQL Server stand-in.
    public class ChunkUploadTests
    {
        [Fact]
        public void ChunksAreUploadedJoinedByTheServiceAndTheQueueCompleted()
        {
            DBHandler.CnStr = ConfigurationManager.AppSettings["Cnstr"];
            string dir = Path.Combine(Path.GetTempPath(), "client-upload-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(dir);
            CommonConstant.UserDataFolder = dir + Path.DirectorySeparatorChar;
            string name = Guid.NewGuid() + ".txt";
            var common = new CommonFunction();
            // The file size of 7 is the two chunk texts together: 4 bytes of "one-" and 3 of
            // "two". Each chunk below takes its queue_id from common.queue_id, read after this
            // insert.
            Assert.True(common.InsertQueue(new FileQueue { file_name = name, file_path = name, file_size = 7, number_chunk = 2, center_name = "C1" }));
            var chunks = new ChunkFiles[2];
            for (int i = 0; i < 2; i++)
            {
                chunks[i] = new ChunkFiles { queue_id = common.queue_id, file_name = name, chunkorder = i, file_path = Path.Combine(dir, name + "." + i) };
                File.WriteAllText(chunks[i].file_path, i == 0 ? "one-" : "two");
                Assert.True(common.InsertChunk(chunks[i], ref chunks[i].chunk_id));
            }

            int raised = 0;
            EventHandler count = (s, e) => raised++;
            ChunkUploadProcess.completed += count;
            foreach (ChunkFiles chunk in chunks)
                new ChunkUploadProcess().StartThread(chunk);
            ChunkUploadProcess.completed -= count;

            Assert.Equal(1, raised);
            Assert.False(File.Exists(chunks[1].file_path));
            Assert.Equal((int)Enums.QueueStatus.UPLOADINGPROCESSCOMPLETED, common.GetFileQueueData(common.queue_id).status);
            var root = new DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory);
            while (!File.Exists(Path.Combine(root.FullName, "services.sh"))) root = root.Parent;
            // SERVICES_DATA, when set, replaces the .services folder beside services.sh as the
            // place where the service writes the joined upload.
            string joined = Path.Combine(Environment.GetEnvironmentVariable("SERVICES_DATA") ?? Path.Combine(root.FullName, ".services"), "gateways", "uploads", name);
            Assert.Equal("one-two", File.ReadAllText(joined));
            File.Delete(joined);
            Directory.Delete(dir, true);
        }
    }
}
