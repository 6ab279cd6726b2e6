using System;
using System.Reflection;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.UI;
using Expertis.TestSupport;

namespace Manager.Tests
{
    /// <summary>
    /// The console's session behind the licence check. Its start (App.Application_Startup) opens
    /// the session through ExpertisApp.Open, whose login ends in the licence message here; so the
    /// session is opened by TestSession the way Login goes on after its check and put where
    /// ExpertisApp.Login leaves it (its token, licence info, session descriptor and dictionary),
    /// as tests/ScreenSupport's ShellSession does for the Shell, without the Shell's window.
    /// </summary>
    internal static class ManagerSession
    {
        public static void Open()
        {
            TokenInfo token = TestSession.Open(TestSession.AdminUser, TestSession.AdminPassword, TestSession.EnterpriseId,
                                               Environment.MachineName, "Manager");
            SetShared("s_Token", token);
            SetShared("s_LicenseInfo", new ClientLicenseInfo());
            ExpertisApp.SetContext();
            SessionDescriptor descriptor = TestSession.GetDescriptor(SessionInfo.User);
            SetShared("_SessionDescriptor", descriptor);
            ExpertisApp.GetDictionary();
            // The console reads every kind afresh for its session.
            Manager.Models.ModelRepository.Clear();
        }

        public static void Close()
        {
            Manager.Models.ModelRepository.Clear();
            TestSession.Close();
            SetShared("_SessionDescriptor", null);
            SetShared("s_Token", null);
        }

        static void SetShared(string name, object value)
        {
            typeof(ExpertisApp).GetField(name, BindingFlags.NonPublic | BindingFlags.Static).SetValue(null, value);
        }
    }
}
