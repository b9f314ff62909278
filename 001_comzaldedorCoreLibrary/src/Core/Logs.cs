/*
 * Appends timestamped entries to one text file, log.txt, in the Logs folder under
 * CommonConstant.UserDataFolder. Every public Write overload formats a line and passes it to
 * WriteFile. WriteFile checks the logging setting, takes a static lock, writes the entry between
 * star lines, then calls ValidateLogFilesize inside the same lock. ValidateLogFilesize moves the
 * file into an Archieve subfolder once it reaches logfilesize megabytes. Both settings are read
 * once, when the type is first used.
 */
using System;
using System.Configuration;
using System.IO;
using System.Text.RegularExpressions;
using System.Threading;

namespace com.zaldedor.CoreLibrary.Core
{
    /// <summary>
    /// It contains the methods to log exceptions .
    /// </summary>
    public class Logs
    {
        /// <summary>
        /// object to lock the file
        /// </summary>
        static private object LockLogFile = new object();
        /// <summary>
        /// status of logging
        /// </summary>
        private static bool logging = Convert.ToBoolean(ConfigurationSettings.AppSettings["logging"]);
        /// <summary>
        /// Get or set the max size for log file
        /// </summary>
        private static int logfilesize = Convert.ToInt32(ConfigurationSettings.AppSettings["logfilesize"]);
        /// <summary>
        /// It write the logs in file
        /// </summary>
        /// <param name="log">string log</param>
        public static void Write(String log)
        {
            // The format is the current local time, a comma and a space, then the message.
            String logstr = System.DateTime.Now.ToString() + ", " + log;
            Logs.WriteFile(logstr);
        }

        public static void Write(string csname, string mehodName, Enums.LogType type, string log)
        {
            // Passes an empty record, so the line has two commas in a row in that position.
            Write(csname, mehodName, type, string.Empty, log);
        }
        public static void Write(string csname, string mehodName, Enums.LogType type, string record, string log)
        {
            // The comma-separated order is time, log type, class name, record, method name with
            // "()" added, then the message.
            string logstr = System.DateTime.Now.ToString() + "," + type.ToString() + "," + csname + "," + record + "," + mehodName + "()," + log;
            Logs.WriteFile(logstr);
        }
        /// <summary>
        /// It Write the log into txt file
        /// </summary>
        /// <param name="log"></param>
        private static void WriteFile(String log)
        {
            // A missing "logging" key converts to false, which turns all logging off.
            if (logging == true)
            {
                lock (LockLogFile)
                {
                    string path = CommonConstant.UserDataFolder + StringConstant.LogFolder;
                    if (!Directory.Exists(path))
                        Directory.CreateDirectory(path);

                    // The backslash separator ties this path to Windows.
                    string fileName = "\\log.txt";
                    string fullname = path + fileName;

                    StreamWriter sw = null;

                    try
                    {
                        //remove unnessasary chrators from the string.
                        // it is helpful for string comparasion .
                        string[] newline = { "\n", "\t", "\r" };
                        // Each item is used as a regex pattern that matches that control
                        // character. Removing them keeps each message on a single line between the
                        // star separators.
                        foreach (var item in newline)
                        {
                            log = Regex.Replace(log, item, "");
                        }

                        // Both branches open the file for appending: the first creates it when it
                        // is absent.
                        if (!File.Exists(fullname))
                            sw = new StreamWriter(fullname);
                        else
                            sw = File.AppendText(fullname);

                        sw.WriteLine("****************************************************************");
                        sw.WriteLine();
                        sw.WriteLine(log);
                        sw.WriteLine();
                        sw.WriteLine("****************************************************************");
                       
                    }
                    catch (Exception e)
                    {
                        // Write errors are swallowed here and not reported to the caller.
                        e.ToString();
                    }
                    finally
                    {
                        path = null;
                        fileName = null;
                        if (sw != null)
                        {
                            // Closing in finally releases the file handle even after a failed
                            // write, so the move during rotation can succeed.
                            sw.Close();
                            sw.Dispose();
                        }
                    }
                    // This runs inside the lock, so no other thread appends during rotation. Its
                    // five-second sleep also blocks every other logging thread for that time.
                    Logs.ValidateLogFilesize(fullname);
                }
            }
        }

        private static void ValidateLogFilesize(string filepath)
        {
            // Converts megabytes to bytes, so 5 becomes 5 × 1024 × 1024 = 5,242,880. A missing key
            // converts to 0, and then every write meets the size condition.
            int filesize = logfilesize * 1024 * 1024;
            // The archive name comes from the current time in the format dd_MM_yyyy hhmmss with
            // .txt added.
            string filename = string.Format("{0:dd_MM_yyyy hhmmss}", DateTime.Now) + ".txt";
            FileInfo flinfo = null;

            try
            {
                flinfo = new System.IO.FileInfo(filepath);
                if (flinfo.Length >= filesize)
                {
                    if (!Directory.Exists(Path.GetDirectoryName(filepath) + @"\Archieve\"))
                    {
                        Directory.CreateDirectory(Path.GetDirectoryName(filepath) + @"\Archieve\");
                    }
                    try
                    {
                        Thread.Sleep(5000);
                        // If the move fails, the file stays where it is. Later writes keep
                        // appending to it and check its size again.
                        File.Move(filepath, Path.GetDirectoryName(filepath) + @"\Archieve\" + filename);
                    }
                    catch (Exception)
                    {
                    }
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                filesize = 0;
                filename = null;
                flinfo = null;
            }
        }

        /// <summary>
        /// It Write the exception in txt file
        /// </summary>
        /// <param name="logstr">the error message with line number </param>
        /// <param name="logtype"> the type of log </param>
        /// <param name="exception"> exception object</param>
        internal static void Write(String logstr, Enums.LogType logtype, System.Exception exception)
        {
            // Puts the log type after the caller's text, unlike the public overloads.
            // exception.ToString() adds the exception's type, message and stack trace.
            String stringlog = DateTime.Now.ToString() + ","
                            + logstr + ","
                            + logtype.ToString() + ","
                            + exception.ToString();

            Logs.WriteFile(stringlog);
        }

        }
}
