/*
 * Holds one enterprise registration as public fields only: contact and company data, registration,
 * trial, contract and expiry dates, user credentials and the subscription type. It has no behavior
 * and is marked obsolete.
 */
using System;


namespace Saas
{
    [Obsolete]
    public class SaasRegisterData
    {
        public Guid IDEnterprise;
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
        public string Prescriber;
        public DateTime RegistrationDate;
        public DateTime TrialExpirationDate;
        public DateTime ContractDate;
        public DateTime ExpirationDate;
        public Guid IDUser;
        public string UserName;
        public string Password;
        public SubscriptionType Subscription;
    }
}
