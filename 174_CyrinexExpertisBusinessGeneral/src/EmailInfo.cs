using System;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// One e-mail to send: the address it goes to (Email, with copies in EMailsCC and blind copies
    /// in EMailsCCO), its subject (Asunto), its text (Mensaje), the file the text was taken from
    /// (FicheroMensaje) and the attached file (FicheroAdjunto). The CRM records what was sent to
    /// each activity or contact from these fields.
    /// </summary>
    [Serializable]
    public class EmailInfo
    {
        public string Email;
        public string EMailsCC;
        public string EMailsCCO;
        public string Asunto;
        public string Mensaje;
        public string FicheroMensaje;
        public string FicheroAdjunto;

        public EmailInfo()
        {
        }
    }
}
