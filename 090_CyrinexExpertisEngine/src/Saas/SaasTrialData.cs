/*
 * Both types are marked Obsolete with no message, so a use only raises a compiler warning.
 * SaasTrialData is a serializable struct of a trial's enterprise id, dates, subscription, contact
 * fields and user list. SubscriptionType numbers the subscription kinds from 1, though
 * Subscription is kept as a string.
 */
using System;

namespace Saas
{
    [Serializable(), Obsolete()]
    public struct SaasTrialData
    {
        public Guid EnterpriseId;

        public DateTime InitialDate;

        public DateTime EndTrialDate;

        public string Subscription;

        public string Name;

        public string Surname;

        public string Company;

        public string CIF;

        public string Address;

        public string City;

        public string PostalCode;

        public string Region;

        public string Phone;

        public string Email;

        public string[] Users;
    }

    [Obsolete()]
    public enum SubscriptionType
    {
        Autonomos = 1,
        Micropymes = 2,
        MicropymesAvanzada = 3,
        Instaladores = 4
    }

}
