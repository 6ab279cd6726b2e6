using System;
using System.ServiceModel;
using Manager.LicensingService;
using Manager.Models;
using NUnit.Framework;

namespace Manager.Tests
{
    /// <summary>
    /// The licence install (MainViewModel.InstallLicense below its dialog): the licence server is
    /// asked for the licence of the id typed and, here, its stand-in refuses; nothing is installed.
    /// </summary>
    [TestFixture]
    public class LicenceTests : ConsoleFixture
    {
        [Test]
        public void TheLicenceServerRefusesAndNoLicenceIsInstalled()
        {
            FaultException refusal = Assert.Throws<FaultException>(() => LicenseInstaller.Install("LIC-0001", "licencias.local"));
            StringAssert.Contains("LIC-0001", refusal.Message);
            StringAssert.Contains(Environment.MachineName, refusal.Message);
        }
    }
}
