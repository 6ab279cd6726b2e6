using System;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>What a mail sending needs: the account it goes through and the mails to send.</summary>
    [Serializable]
    public class MailOptionsInfo
    {
        public SmtpServerInfo SmtpServerConfig;
        public EmailInfo[] Mails;

        public MailOptionsInfo()
        {
        }
    }
}
