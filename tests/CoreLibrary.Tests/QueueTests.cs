/*
 * Runs CommonFunction against the database named by the Cnstr app setting, with the user folders
 * pointed at a fresh temporary directory for each test. The constructor creates that directory and
 * Dispose deletes it. Parallel runs are turned off for the assembly because the tests set static
 * settings such as CommonConstant.UserDataFolder and DBHandler.CnStr. The Queue helper inserts a
 * queue row and then one chunk file and row per piece, and the tests check upload completion,
 * reading a single chunk, merging, and a failed connection.
 */
using System;
using System.Configuration;
using System.IO;
using System.Linq;
using com.zaldedor.CoreLibrary.Core;
using com.zaldedor.CoreLibrary.DAL;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace CoreLibrary.Tests
{
    // The queue, chunk and merge jobs of 001 against the SQL Server stand-in (database fileupload).
    public class QueueTests : IDisposable
    {
        /// <summary>
        /// xUnit creates a new instance for every test, so each test gets its own folder.
        /// </summary>
        readonly string dir = Path.Combine(Path.GetTempPath(), "corelib-upload-" + Guid.NewGuid().ToString("N"));
        readonly CommonFunction common = new CommonFunction();

        public QueueTests()
        {
            Directory.CreateDirectory(dir);
            // Both folders point at the test directory with a trailing separator, and the merge
            // test reads its output from there.
            CommonConstant.UserDataFolder = CommonConstant.UserDefinePath = dir + Path.DirectorySeparatorChar;
            DBHandler.CnStr = ConfigurationManager.AppSettings["Cnstr"];
        }

        public void Dispose() { Directory.Delete(dir, true); }

        // Queues a file cut in pieces, each piece in its own chunk file and row.
        ChunkFiles[] Queue(string name, params string[] pieces)
        {
            // After a successful insert, common.queue_id holds the new queue's id, which each
            // chunk row below uses.
            Assert.True(common.InsertQueue(new FileQueue { file_name = name, file_path = name, file_size = 1, number_chunk = pieces.Length, center_name = "C1" }));
            return pieces.Select((text, i) =>
            {
                var chunk = new ChunkFiles { queue_id = common.queue_id, file_name = name, chunkorder = i, file_path = Path.Combine(dir, name + "." + i) };
                File.WriteAllText(chunk.file_path, text);
                // chunk_id is passed by ref so the new row's id is kept on the chunk that the
                // tests use later.
                Assert.True(common.InsertChunk(chunk, ref chunk.chunk_id));
                return chunk;
            }).ToArray();
        }

        [Fact]
        public void QueueIsCompleteOnlyWhenEveryChunkIsUploaded()
        {
            ChunkFiles[] chunks = Queue("book.pdf", "a", "b");
            Assert.Equal("C1", common.GetFileQueueData(chunks[0].queue_id).center_name);
            Assert.True(common.UpdateChunk(Enums.ChunkStatus.UPLOADEDCOMPLETED, chunks[0].chunk_id));
            // With one of the two chunks uploaded, the queue is not yet complete.
            Assert.False(common.IsUploadCompleted(chunks[0].queue_id));
            Assert.True(common.UpdateChunk(Enums.ChunkStatus.UPLOADEDCOMPLETED, chunks[1].chunk_id));
            Assert.True(common.IsUploadCompleted(chunks[0].queue_id));
            Assert.Contains(common.GetChunkData(chunks[0].queue_id, Enums.ChunkStatus.UPLOADEDCOMPLETED), c => c.chunk_id == chunks[1].chunk_id);
        }

        [Fact]
        public void GetChunkDataIndividualReadsTheChunkOfThatId()
        {
            ChunkFiles[] chunks = Queue("notes.pdf", "a", "b");
            ChunkFiles chunk = common.GetChunkDataIndividual(chunks[1].chunk_id);
            Assert.Equal(chunks[1].chunk_id, chunk.chunk_id);
            Assert.Equal(1, chunk.chunkorder);
            Assert.Equal(chunks[1].file_path, chunk.file_path);
        }

        [Fact]
        public void StartFileSavingJoinsTheChunksInOrderAndCompletesTheQueue()
        {
            string name = Guid.NewGuid() + ".txt";
            ChunkFiles[] chunks = Queue(name, "first,", "second,", "third");
            // The expected content is only the three pieces in chunkorder, so this earlier file is
            // replaced rather than appended to.
            File.WriteAllText(Path.Combine(dir, name), "an earlier upload of the same name,");
            Assert.True(common.StartFileSaving(chunks[0].queue_id));
            Assert.Equal("first,second,third", File.ReadAllText(Path.Combine(dir, name)));
            Assert.False(File.Exists(chunks[0].file_path));
            Assert.Equal((int)Enums.QueueStatus.UPLOADINGPROCESSCOMPLETED, common.GetFileQueueData(chunks[0].queue_id).status);
        }

        [Fact]
        public void FailedConnectionThrowsTheResourceMessage()
        {
            // A loopback address on port 1 with a 2-second timeout makes the connection fail
            // quickly.
            DBHandler.CnStr = "Data Source=127.0.0.1,1;Initial Catalog=fileupload;User ID=sa;Password=sa;Connect Timeout=2";
            var ex = Assert.Throws<CustomException>(() => common.UpdateQueue(Enums.QueueStatus.NEW, 1));
            Assert.Equal("Error Updating Data", ex.CustomMessage);
        }
    }
}
