// Stands in for Outlook's automation object "Outlook.Application" (Application, ApplicationClass,
// the MAPI namespace and its default folders), which needs COM, Windows and Outlook. 165
// IntegracionOutlook makes it with New; 070 EmpresaActividad with CreateObject("Outlook.Application"),
// which finds this class by its ProgId. Every instance works on the one store of the user's profile
// (Almacen), as Outlook does. Only the members the program uses.
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;

namespace Microsoft.Office.Interop.Outlook
{
    public enum OlItemType { olMailItem = 0, olAppointmentItem = 1, olContactItem = 2 }

    public enum OlDefaultFolders { olFolderCalendar = 9, olFolderContacts = 10 }

    [ProgId("Outlook.Application")]
    public class Application
    {
        /// <summary>A new item of the kind asked for; it joins its folder when it is saved (a mail
        /// when it is shown).</summary>
        public object CreateItem(OlItemType ItemType)
        {
            switch (ItemType)
            {
                case OlItemType.olAppointmentItem: return new AppointmentItem();
                case OlItemType.olContactItem: return new ContactItem();
                case OlItemType.olMailItem: return new MailItem();
                default: throw new ArgumentException("Tipo de elemento no válido: " + ItemType);
            }
        }

        /// <summary>The profile's namespace; Outlook knows only "MAPI".</summary>
        public NameSpace GetNamespace(string Type)
        {
            if (!string.Equals(Type, "MAPI", StringComparison.OrdinalIgnoreCase))
                throw new ArgumentException("Espacio de nombres no válido: " + Type);
            return new NameSpace();
        }

        /// <summary>The windows open on items (the mails shown with Display), in the order they
        /// were opened.</summary>
        public Inspectors Inspectors { get { return new Inspectors(Almacen.Mostrados); } }
    }

    /// <summary>The class the interop assembly names for "Outlook.Application".</summary>
    public class ApplicationClass : Application { }

    public class NameSpace
    {
        public MAPIFolder GetDefaultFolder(OlDefaultFolders FolderType)
        {
            switch (FolderType)
            {
                case OlDefaultFolders.olFolderCalendar: return new MAPIFolder(Almacen.Calendario);
                case OlDefaultFolders.olFolderContacts: return new MAPIFolder(Almacen.Contactos);
                default: throw new ArgumentException("Carpeta no válida: " + FolderType);
            }
        }
    }

    public class MAPIFolder
    {
        readonly List<object> elementos;
        internal MAPIFolder(List<object> elementos) { this.elementos = elementos; }

        /// <summary>The folder's items as they stand now.</summary>
        public Items Items { get { lock (Almacen.Cerrojo) return new Items(new List<object>(elementos)); } }
    }

    public class Inspectors : IEnumerable<Inspector>
    {
        readonly List<Inspector> ventanas = new List<Inspector>();
        internal Inspectors(List<object> mostrados)
        {
            lock (Almacen.Cerrojo) foreach (object item in mostrados) ventanas.Add(new Inspector(item));
        }
        public int Count { get { return ventanas.Count; } }
        public IEnumerator<Inspector> GetEnumerator() { return ventanas.GetEnumerator(); }
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() { return ventanas.GetEnumerator(); }
    }

    public class Inspector
    {
        internal Inspector(object item) { CurrentItem = item; }
        public object CurrentItem { get; }
    }

    /// <summary>The store of the user's profile: the calendar's appointments, the contacts and the
    /// items shown in windows, shared by every Application of the process.</summary>
    static class Almacen
    {
        internal static readonly object Cerrojo = new object();
        internal static readonly List<object> Calendario = new List<object>();
        internal static readonly List<object> Contactos = new List<object>();
        internal static readonly List<object> Mostrados = new List<object>();

        /// <summary>Saves an item in its folder: the first save adds it and stamps its creation,
        /// every save stamps its modification.</summary>
        internal static void Guardar(List<object> carpeta, Elemento item)
        {
            lock (Cerrojo)
            {
                DateTime ahora = DateTime.Now;
                if (!carpeta.Contains(item))
                {
                    item.CreationTime = ahora;
                    carpeta.Add(item);
                }
                item.LastModificationTime = ahora;
            }
        }

        internal static void Borrar(List<object> carpeta, object item)
        {
            lock (Cerrojo) carpeta.Remove(item);
        }
    }

    /// <summary>What every saved Outlook item carries.</summary>
    public abstract class Elemento
    {
        public DateTime CreationTime { get; internal set; }
        public DateTime LastModificationTime { get; internal set; }
    }
}
