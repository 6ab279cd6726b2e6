using System;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The mail account a process sends through (a row of tbMaestroCorreos): its SMTP server and
    /// port, whether it uses SSL, the sender's address (UserMail), the account's user name and
    /// password (the password is never stored: the user types it before sending), and the
    /// subject and text the entity's mails start with (Asunto, Cuerpo).
    /// </summary>
    [Serializable]
    public class SmtpServerInfo
    {
        public string SmtpServerName;
        public int? SmtpServerPort;
        public bool? UseSSL;
        public string UserMail;
        public string UserName;
        public string Password;
        public string Asunto;
        public string Cuerpo;

        public SmtpServerInfo()
        {
        }
    }
}
