// Stand-in: Scripting.FileSystemObject (the Windows scripting runtime, COM), on System.IO.
// Only the members the code calls; a TextStream writes through at once, as callers don't close it.
using System.IO;
using System.Runtime.InteropServices;

namespace Scripting
{
    public enum IOMode { ForReading = 1, ForWriting = 2, ForAppending = 8 }

    [ProgId("Scripting.FileSystemObject")]
    public class FileSystemObject
    {
        /// <summary>
        /// Format is ignored, unlike the scripting runtime, where it picks Unicode or ASCII; a
        /// missing file opens here without the runtime's file-not-found error.
        /// </summary>
        public TextStream OpenTextFile(string FileName, int IOMode = (int)Scripting.IOMode.ForReading, bool Create = false, int Format = 0)
        {
            if (IOMode == (int)Scripting.IOMode.ForWriting || (Create && !File.Exists(FileName))) File.WriteAllText(FileName, "");
            return new TextStream(FileName);
        }

        public TextStream CreateTextFile(string FileName, bool Overwrite = true, bool Unicode = false)
        {
            if (!Overwrite && File.Exists(FileName)) throw new IOException("File already exists: " + FileName);
            File.WriteAllText(FileName, "");
            return new TextStream(FileName);
        }

        public bool FileExists(string FileSpec) => File.Exists(FileSpec);
        public bool FolderExists(string FolderSpec) => Directory.Exists(FolderSpec);
    }

    public class TextStream
    {
        readonly string path;
        internal TextStream(string path) { this.path = path; }
        public string ReadAll() => File.ReadAllText(path);
        public void Write(string Text) => File.AppendAllText(path, Text);
        public void WriteLine(string Text = "") => File.AppendAllText(path, Text + "\r\n");
        public void Close() { }
    }
}
