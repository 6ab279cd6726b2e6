// Stands in for Outlook's mail item (_MailItem, MailItem) that 165 NuevoCorreo opens for the user
// to send: its subject, body and attachments; Display shows it (it joins Application.Inspectors).
using System;
using System.Collections.Generic;
using System.IO;

namespace Microsoft.Office.Interop.Outlook
{
    public class _MailItem
    {
        public _MailItem() { Attachments = new Attachments(); }

        public string Subject { get; set; }
        public string Body { get; set; }
        public Attachments Attachments { get; }

        /// <summary>Opens the mail in a window of its own, left to the user.</summary>
        public void Display()
        {
            lock (Almacen.Cerrojo) if (!Almacen.Mostrados.Contains(this)) Almacen.Mostrados.Add(this);
        }
    }

    public class MailItem : _MailItem { }

    public class Attachments : List<Attachment>
    {
        /// <summary>Attaches the file at that path; Outlook refuses a file that isn't there.</summary>
        public new Attachment Add(object Source)
        {
            string ruta = Convert.ToString(Source);
            if (!File.Exists(ruta)) throw new FileNotFoundException("No se encuentra el archivo adjunto.", ruta);
            var adjunto = new Attachment(ruta);
            base.Add(adjunto);
            return adjunto;
        }
    }

    public class Attachment
    {
        internal Attachment(string ruta) { PathName = ruta; FileName = Path.GetFileName(ruta); }
        public string PathName { get; }
        public string FileName { get; }
    }
}
