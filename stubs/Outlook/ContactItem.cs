// Stands in for Outlook's ContactItem (a contact of the user's contacts folder), with the fields
// 165 fills from the CRM's contact persons.
using System;

namespace Microsoft.Office.Interop.Outlook
{
    public class ContactItem : Elemento
    {
        public string FirstName { get; set; }
        public string LastName { get; set; }
        public string CompanyName { get; set; }
        public string BusinessTelephoneNumber { get; set; }
        public string MobileTelephoneNumber { get; set; }
        public string BusinessFaxNumber { get; set; }
        public string Email1Address { get; set; }
        public DateTime Birthday { get; set; }
        public string Department { get; set; }
        public string Language { get; set; }
        public string JobTitle { get; set; }
        public string Profession { get; set; }
        public string BusinessAddressStreet { get; set; }
        public string BusinessAddressCity { get; set; }
        public string BusinessAddressState { get; set; }
        public string BusinessAddressCountry { get; set; }
        public string BusinessAddressPostalCode { get; set; }

        /// <summary>Keeps the contact in the contacts folder (added on its first save).</summary>
        public void Save() { Almacen.Guardar(Almacen.Contactos, this); }
    }
}
