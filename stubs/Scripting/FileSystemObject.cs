// Stands in for the Windows Script Runtime's "Scripting.FileSystemObject" and its TextStream, which
// need COM and Windows. The program makes it with CreateObject("Scripting.FileSystemObject") (042
// MntoObraPresup.PrepararFichero): Visual Basic's CreateObject here finds this class by its ProgId in
// the assemblies beside the program. Only the members the program uses: OpenTextFile for reading
// (iomode 1), AtEndOfStream, ReadLine and Close. The file is read as the platform's text (a BC3
// file is ANSI, code page 1252 on Windows; here UTF-8 falls back to Latin-1 for bytes it cannot read).
using System;
using System.IO;
using System.Runtime.InteropServices;
using System.Text;

namespace Scripting
{
    [ProgId("Scripting.FileSystemObject")]
    public class FileSystemObject
    {
        /// <summary>The file opened for reading (iomode 1, ForReading); other modes are not offered.</summary>
        public TextStream OpenTextFile(string fileName, int iomode = 1)
        {
            if (iomode != 1) throw new NotSupportedException("Only reading (1) is offered.");
            byte[] bytes = File.ReadAllBytes(fileName);
            string text;
            try { text = new UTF8Encoding(false, true).GetString(bytes); }
            catch (DecoderFallbackException) { text = Encoding.GetEncoding(28591).GetString(bytes); }
            return new TextStream(new StringReader(text));
        }
    }

    public class TextStream
    {
        readonly TextReader reader;
        internal TextStream(TextReader reader) { this.reader = reader; }

        /// <summary>True once every line was read.</summary>
        public bool AtEndOfStream { get { return reader.Peek() < 0; } }

        /// <summary>The next line, without its line break.</summary>
        public string ReadLine() { return reader.ReadLine() ?? string.Empty; }

        public void Close() { reader.Dispose(); }
    }
}
