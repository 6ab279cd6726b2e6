// Stands in for the GAIA Net Exchange platform's client library (LorraVel's ElvanorInterface2, an
// outside exchange platform's client that no registry serves): 029's GAIA screens log in with it,
// list the documents sent to or by the company, download, accept and reject them, and send
// documents, customers (BULK_PARTIES) and preferences. There is no platform here: it is the folder
// the setting Gaia.Folder names (appSettings of the program's config; else the environment variable
// GAIA_FOLDER), which holds the platform's accounts in users.txt (one "user=password" a line) and each
// document as <id>.xml (its parties, format, status and history) and <id>.dat (its content).
// A document sent to another party is open and new for it until it downloads it, then downloaded
// until it accepts or rejects it; one sent to the platform itself (customers, preferences) is taken
// at once. Only the types and members the program uses.
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Globalization;
using System.IO;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.Text;
using System.Xml;

namespace LorraVel
{
    /// <summary>The outcome of a call: whether it went through and the platform's text (on a send, the new document's id).</summary>
    public class StringResponse
    {
        public bool Successful { get; set; }
        public string Text { get; set; }

        internal static T Make<T>(bool ok, string text) where T : StringResponse, new()
        {
            return new T { Successful = ok, Text = text };
        }
    }

    /// <summary>The outcome of a download.</summary>
    public class MessageResponse : StringResponse { }

    /// <summary>The outcome of a document's history query.</summary>
    public class EventListResponse : StringResponse { }

    /// <summary>The documents a query found.</summary>
    public class DocumentListResponse : StringResponse
    {
        public DocumentInfo[] Documents { get; set; }
    }

    /// <summary>A document as the platform lists it; Manifest is its data and history (an "updates" list).</summary>
    public class DocumentInfo
    {
        public int Id { get; set; }
        public string Role { get; set; }
        public string Format { get; set; }
        public string Sender { get; set; }
        public string Receiver { get; set; }
        public string SuperStatus { get; set; }
        public string InnerStatus { get; set; }
        public DateTime Created { get; set; }
        public DateTime Changed { get; set; }
        public string Manifest { get; set; }
    }

    /// <summary>What a document query asks for: "*" (or empty) takes any value, a DocumentId of 0 any document.</summary>
    public class FilterList
    {
        public int DocumentId { get; set; }
        public string Format { get; set; }
        public string Role { get; set; }
        public string Sender { get; set; }
        public string Receiver { get; set; }
        public string SuperStatus { get; set; }
        public string InnerStatus { get; set; }
    }

    /// <summary>The platform's session: the user logged in and the certificate that signs what is sent.</summary>
    public class ElvanorInterface
    {
        /// <summary>The platform's own identifier: what is sent to it (customers, preferences) it takes at once.</summary>
        public const string PlatformId = "B75012195";

        protected string User;
        protected string Thumbprint;

        protected static string Folder()
        {
            string f = ConfigurationManager.AppSettings["Gaia.Folder"];
            if (string.IsNullOrEmpty(f)) f = Environment.GetEnvironmentVariable("GAIA_FOLDER");
            return f;
        }
    }

    public class ElvanorInterface2 : ElvanorInterface
    {
        public StringResponse login(string username, string password)
        {
            User = null;
            string folder = Folder();
            if (string.IsNullOrEmpty(folder) || !File.Exists(Path.Combine(folder, "users.txt")))
                return StringResponse.Make<StringResponse>(false, "No se puede conectar con la plataforma GAIA (Gaia.Folder).");
            foreach (string line in File.ReadAllLines(Path.Combine(folder, "users.txt")))
            {
                int i = line.IndexOf('=');
                if (i > 0 && string.Equals(line.Substring(0, i).Trim(), username, StringComparison.OrdinalIgnoreCase)
                    && line.Substring(i + 1) == password)
                {
                    User = line.Substring(0, i).Trim().ToUpperInvariant();
                    return StringResponse.Make<StringResponse>(true, User);
                }
            }
            return StringResponse.Make<StringResponse>(false, "Usuario o contraseña incorrectos.");
        }

        /// <summary>The certificate that signs what is sent: one of the user's personal store ("My").</summary>
        public void setThumbprint(string thumbprint)
        {
            var store = new X509Store("My", StoreLocation.CurrentUser);
            store.Open(OpenFlags.ReadOnly);
            try
            {
                X509Certificate2Collection found = store.Certificates.Find(X509FindType.FindByThumbprint, thumbprint ?? string.Empty, false);
                if (found.Count == 0) throw new CryptographicException("El certificado " + thumbprint + " no está en el almacén personal.");
                Thumbprint = found[0].Thumbprint;
            }
            finally
            {
                store.Close();
            }
        }

        public string GenerateUUID()
        {
            return Guid.NewGuid().ToString();
        }

        /// <summary>The MD5 of a file, in hexadecimal (a manifest's md5).</summary>
        public static string GetHash(string fileName)
        {
            using (var md5 = MD5.Create())
            using (var s = File.OpenRead(fileName))
            {
                return BitConverter.ToString(md5.ComputeHash(s)).Replace("-", string.Empty).ToLowerInvariant();
            }
        }

        /// <summary>Sends a file from sender to receiver on a channel (its format); the new document's id.</summary>
        public StringResponse Send(string filename, string sender, string receiver, string channel, string role)
        {
            return Store(filename, sender, receiver, channel);
        }

        /// <summary>Sends a file as its manifest (the message's protocol and parties, and the file's md5) says.</summary>
        public StringResponse SendDocument(string filename, string manifest)
        {
            var doc = new XmlDocument { XmlResolver = null };
            doc.Load(manifest);
            XmlNode message = doc.DocumentElement["message"];
            if (message == null) return StringResponse.Make<StringResponse>(false, "Manifiesto sin mensaje.");
            string md5 = message["md5"] != null ? message["md5"].InnerText : null;
            if (!string.Equals(md5, GetHash(filename), StringComparison.OrdinalIgnoreCase))
                return StringResponse.Make<StringResponse>(false, "El md5 del manifiesto no es el del fichero.");
            string sender = null, receiver = null;
            foreach (XmlElement p in message.SelectNodes("party"))
            {
                if (p.GetAttribute("role") == "sender") sender = p.GetAttribute("identifier");
                if (p.GetAttribute("role") == "receiver") receiver = p.GetAttribute("identifier");
            }
            return Store(filename, sender, receiver, message["protocol"] != null ? message["protocol"].InnerText : null);
        }

        public DocumentListResponse getDocuments(FilterList filter)
        {
            if (User == null) return StringResponse.Make<DocumentListResponse>(false, "No se ha conectado con la plataforma GAIA.");
            var list = new List<DocumentInfo>();
            foreach (string f in Directory.GetFiles(Folder(), "*.xml"))
            {
                int id;
                if (!int.TryParse(Path.GetFileNameWithoutExtension(f), out id)) continue;
                XmlElement d = Load(id);
                string sender = d.GetAttribute("sender"), receiver = d.GetAttribute("receiver");
                if (sender != User && receiver != User) continue;
                var info = new DocumentInfo
                {
                    Id = id,
                    Role = sender == User ? "SENDER" : "RECEIVER",
                    Format = d.GetAttribute("format"),
                    Sender = sender,
                    Receiver = receiver,
                    SuperStatus = d.GetAttribute("superStatus"),
                    InnerStatus = d.GetAttribute("innerStatus"),
                    Created = DateTime.Parse(d.GetAttribute("created"), CultureInfo.InvariantCulture),
                    Changed = DateTime.Parse(d.GetAttribute("changed"), CultureInfo.InvariantCulture),
                    Manifest = d.OuterXml
                };
                if (filter != null && ((filter.DocumentId != 0 && filter.DocumentId != id) || !Fits(filter.Format, info.Format)
                    || !Fits(filter.Role, info.Role) || !Fits(filter.Sender, sender) || !Fits(filter.Receiver, receiver)
                    || !Fits(filter.SuperStatus, info.SuperStatus) || !Fits(filter.InnerStatus, info.InnerStatus)))
                    continue;
                list.Add(info);
            }
            list.Sort((a, b) => a.Id.CompareTo(b.Id));
            var r = StringResponse.Make<DocumentListResponse>(true, list.Count.ToString(CultureInfo.InvariantCulture));
            r.Documents = list.ToArray();
            return r;
        }

        /// <summary>Downloads a document sent to the user into a file; it is downloaded then.</summary>
        public MessageResponse Receive(string documentId, string fileName)
        {
            XmlElement d;
            string error = Received(documentId, out d);
            if (error == null && string.IsNullOrEmpty(fileName)) error = "No se ha indicado el fichero de destino.";
            if (error != null) return StringResponse.Make<MessageResponse>(false, error);
            File.Copy(Path.Combine(Folder(), d.GetAttribute("id") + ".dat"), fileName, true);
            if (d.GetAttribute("superStatus") == "OPEN" && d.GetAttribute("innerStatus") == "NEW") Change(d, "OPEN", "DOWNLOADED");
            return StringResponse.Make<MessageResponse>(true, fileName);
        }

        public StringResponse Accept(string documentId)
        {
            return Close(documentId, "ACCEPTED");
        }

        public StringResponse Reject(string documentId)
        {
            return Close(documentId, "REJECTED");
        }

        private StringResponse Close(string documentId, string inner)
        {
            XmlElement d;
            string error = Received(documentId, out d);
            if (error == null && !(d.GetAttribute("superStatus") == "OPEN" && d.GetAttribute("innerStatus") == "DOWNLOADED"))
                error = "El documento " + documentId + " no está descargado (" + d.GetAttribute("superStatus") + "/" + d.GetAttribute("innerStatus") + ").";
            if (error != null) return StringResponse.Make<StringResponse>(false, error);
            Change(d, "CLOSED", inner);
            return StringResponse.Make<StringResponse>(true, documentId);
        }

        /// <summary>The document sent to the user with this id, or why there is none.</summary>
        private string Received(string documentId, out XmlElement d)
        {
            d = null;
            int id;
            if (User == null) return "No se ha conectado con la plataforma GAIA.";
            if (!int.TryParse(documentId, out id) || !File.Exists(Path.Combine(Folder(), id + ".xml")))
                return "No existe el documento " + documentId + ".";
            d = Load(id);
            if (d.GetAttribute("receiver") != User) return "El documento " + documentId + " no está dirigido a " + User + ".";
            return null;
        }

        private StringResponse Store(string filename, string sender, string receiver, string format)
        {
            if (User == null) return StringResponse.Make<StringResponse>(false, "No se ha conectado con la plataforma GAIA.");
            if (Thumbprint == null) return StringResponse.Make<StringResponse>(false, "No se ha establecido el certificado que firma el envío.");
            if (!string.Equals(sender, User, StringComparison.OrdinalIgnoreCase))
                return StringResponse.Make<StringResponse>(false, "El emisor " + sender + " no es el usuario conectado " + User + ".");
            if (string.IsNullOrEmpty(receiver) || string.IsNullOrEmpty(format))
                return StringResponse.Make<StringResponse>(false, "Faltan el receptor o el formato del documento.");
            if (!File.Exists(filename)) return StringResponse.Make<StringResponse>(false, "No existe el fichero " + filename + ".");
            int id = 1;
            foreach (string f in Directory.GetFiles(Folder(), "*.xml"))
            {
                int n;
                if (int.TryParse(Path.GetFileNameWithoutExtension(f), out n) && n >= id) id = n + 1;
            }
            File.Copy(filename, Path.Combine(Folder(), id + ".dat"), true);
            var doc = new XmlDocument();
            XmlElement d = doc.CreateElement("document");
            doc.AppendChild(d);
            d.SetAttribute("id", id.ToString(CultureInfo.InvariantCulture));
            d.SetAttribute("format", format.ToUpperInvariant());
            d.SetAttribute("sender", User);
            d.SetAttribute("receiver", receiver.ToUpperInvariant());
            d.SetAttribute("created", DateTime.Now.ToString("s", CultureInfo.InvariantCulture));
            d.SetAttribute("superStatus", "NEW");
            d.SetAttribute("innerStatus", "NEW");
            d.AppendChild(doc.CreateElement("updates"));
            if (receiver.Equals(PlatformId, StringComparison.OrdinalIgnoreCase)) Change(d, "CLOSED", "ACCEPTED");
            else Change(d, "OPEN", "NEW");
            return StringResponse.Make<StringResponse>(true, id.ToString(CultureInfo.InvariantCulture));
        }

        private static XmlElement Load(int id)
        {
            var doc = new XmlDocument { XmlResolver = null };
            doc.Load(Path.Combine(Folder(), id + ".xml"));
            return doc.DocumentElement;
        }

        /// <summary>Moves the document to a status, keeping the change in its history, and saves it.</summary>
        private static void Change(XmlElement d, string super, string inner)
        {
            DateTime now = DateTime.Now;
            XmlDocument doc = d.OwnerDocument;
            XmlElement update = doc.CreateElement("update");
            update.SetAttribute("date", now.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture));
            update.SetAttribute("time", now.ToString("HH:mm:ss", CultureInfo.InvariantCulture));
            foreach (var s in new[] { new[] { "superStatus", super }, new[] { "innerStatus", inner } })
            {
                XmlElement e = doc.CreateElement(s[0]);
                e.SetAttribute("old", d.GetAttribute(s[0]));
                e.SetAttribute("new", s[1]);
                update.AppendChild(e);
                d.SetAttribute(s[0], s[1]);
            }
            d["updates"].AppendChild(update);
            d.SetAttribute("changed", now.ToString("s", CultureInfo.InvariantCulture));
            doc.Save(Path.Combine(Folder(), d.GetAttribute("id") + ".xml"));
        }

        private static bool Fits(string wanted, string value)
        {
            return string.IsNullOrEmpty(wanted) || wanted == "*" || string.Equals(wanted, value, StringComparison.OrdinalIgnoreCase);
        }
    }
}
