using System;
using Cyrinex.Expertis.Engine.BE;
using Manager.LicensingService;

namespace Manager.Models
{
    /// <summary>
    /// The licence install of the console: the licence server named in the dialog is asked for the
    /// licence of the id typed, for this machine; what it hands back is installed through the
    /// engine's ApplicationService.InstallLicense. A refusal of the server is raised to the caller.
    /// </summary>
    internal static class LicenseInstaller
    {
        public static void Install(string licenseId, string serverName)
        {
            LicensingServiceClient client = string.IsNullOrEmpty(serverName)
                ? new LicensingServiceClient()
                : new LicensingServiceClient("LicensingService", serverName);
            byte[] license = client.GetLicense(licenseId, Environment.MachineName);

            ApplicationService service = new ApplicationService();
            service.InstallLicense(license);
        }
    }
}
