using System;
using System.Linq;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine.UI;
using Manager.Models;
using Manager.UIModels;
using NUnit.Framework;

namespace Manager.Tests
{
    /// <summary>
    /// The sessions: the active ones (ActiveSessionsViewModel, through the engine's
    /// ManagerService.GetSessions) and the register of logins (SessionAuditViewModel).
    /// </summary>
    [TestFixture]
    public class SessionTests : ConsoleFixture
    {
        [Test]
        public void TheConsolesOwnSessionIsListedAsActive()
        {
            ManagerService service = new ManagerService();
            var sessions = service.GetSessions().Select(s => new ActiveSessionModel(s)).ToList();

            ActiveSessionModel own = sessions.Single(s => s.Token == ExpertisApp.Token.Token);
            Assert.AreEqual("admin", own.UserName);
            Assert.AreEqual("Manager", own.ApplicationName);
        }

        [Test]
        public void TheConsolesLoginIsInTheRegisterOfSessions()
        {
            var logins = ModelRepository.GetList<AccessLog>().Select(log => new AccessLogUIModel(log)).ToList();

            AccessLogUIModel own = logins.Single(l => l.SessionId == ExpertisApp.Token.Token);
            Assert.AreEqual("admin", own.UserName);
            Assert.AreEqual((int)AccessStatus.Success, own.Status);
            Assert.IsNull(own.LogoutTime);
        }
    }
}
