// Stand-in for the licence server's proxy (LicensingService/Reference.cs, a WCF client of the
// maker's licensing web service, which is out of reach here): same contract and client class; the
// server's answer is always a refusal, so no licence is ever handed out or installed.
using System;
using System.ServiceModel;

[ServiceContract(Namespace = "http://Cyrinex.Lornezo.Services/LicensingService/1.0", ConfigurationName = "LicensingService.ILicensingService")]
public interface ILicensingService
{
    [OperationContract(Action = "http://Cyrinex.Lornezo.Services/LicensingService/1.0/ILicensingService/GetLicense", ReplyAction = "http://Cyrinex.Lornezo.Services/LicensingService/1.0/ILicensingService/GetLicenseResponse")]
    byte[] GetLicense(string licenseId, string machineFullName);
}

namespace Manager.LicensingService
{
    public class LicensingServiceClient : ILicensingService
    {
        public LicensingServiceClient()
        {
        }

        public LicensingServiceClient(string endpointConfigurationName)
        {
        }

        public LicensingServiceClient(string endpointConfigurationName, string remoteAddress)
        {
            RemoteAddress = remoteAddress;
        }

        public LicensingServiceClient(string endpointConfigurationName, EndpointAddress remoteAddress)
        {
            RemoteAddress = remoteAddress == null ? null : remoteAddress.Uri.ToString();
        }

        public string RemoteAddress { get; private set; }

        /// <summary>
        /// The licence server refuses every request: the fault it answers with is raised.
        /// </summary>
        public byte[] GetLicense(string licenseId, string machineFullName)
        {
            throw new FaultException(string.Format(
                "El servidor de licencias ha rechazado la licencia '{0}' para la máquina '{1}'.", licenseId, machineFullName));
        }
    }
}
