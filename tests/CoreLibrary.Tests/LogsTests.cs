/*
 * Checks that Logs.Write, with the user data folder pointed at a fresh temporary directory, writes
 * an entry to Logs/log.txt there with the message's newline removed.
 */
using System;
using System.IO;
using com.zaldedor.CoreLibrary.Core;
using Xunit;

namespace CoreLibrary.Tests
{
    public class LogsTests
    {
        [Fact]
        public void WriteKeepsEachEntryOnOneLineInTheUserDataLog()
        {
            string dir = Path.Combine(Path.GetTempPath(), "corelib-logs-" + Guid.NewGuid().ToString("N"));
            CommonConstant.UserDataFolder = dir + Path.DirectorySeparatorChar;
            Logs.Write("FileQueue", "InsertQueue", Enums.LogType.Error, "q7", "first\nsecond");
            string log = File.ReadAllText(Path.Combine(dir, "Logs", "log.txt"));
            // The entry carries the type, class, the q7 value and the method name with "()", and
            // "first\nsecond" appears as firstsecond.
            Assert.Contains(",Error,FileQueue,q7,InsertQueue(),firstsecond", log);
        }
    }
}
