// Stand-in for ComponentSoft.Compression.Zip, a zip archive writer, written from i-Mall's
// caller over System.IO.Compression: Create starts a new archive at a path (replacing an old
// one), AddFile stores a file in it under its own name, Close finishes the archive.
using System;
using System.IO;
using System.IO.Compression;

namespace ComponentSoft.Compression
{
    public class Zip : IDisposable
    {
        private ZipArchive archive;

        public void Create(string zipPath)
        {
            Close();
            File.Delete(zipPath);
            archive = ZipFile.Open(zipPath, ZipArchiveMode.Create);
        }

        public void AddFile(string filePath)
        {
            if (archive == null)
                throw new InvalidOperationException("No archive is open.");
            archive.CreateEntryFromFile(filePath, Path.GetFileName(filePath));
        }

        public void Close()
        {
            if (archive == null)
                return;
            archive.Dispose();
            archive = null;
        }

        public void Dispose()
        {
            Close();
        }
    }
}
