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
    /// ManagerService.GetSessions), the register of logins (SessionAuditViewModel) and of the
    /// accesses to audited entities (EntityAuditViewModel).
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

        [Test]
        public void AnAuditedEntitysReadIsInTheRegisterOfEntityAccesses()
        {
            // EntitiesViewModel's detail: the entity's audit switch.
            new EntityUIModel(ModelRepository.GetModel<Entity>(e => e.Entidad == "TipoArticulo")).LogRequired = true;
            Save();

            // A screen of the entity reads its first record through the engine.
            DateTime start = DateTime.Now.AddSeconds(-1);
            new DataEngine().RetrieveFormData(DataProviderActions.GoFirst, new RetrieveData { EntityName = "TipoArticulo" }, null, null);

            // EntityAuditViewModel.GetEntityList.
            ModelRepository.Clear();
            EntityAccessLogViewUIModel read = ModelRepository.GetList<EntityAccessLogView>()
                .Select(log => new EntityAccessLogViewUIModel(log)).Single(l => l.Entity == "TipoArticulo" && l.DateTime >= start);
            Assert.AreEqual("admin", read.User);
            Assert.AreEqual((int)EntityAccessMode.Read, read.Access);
            StringAssert.StartsWith("IDTipo = ", read.RegistryAccessed);

            new EntityUIModel(ModelRepository.GetModel<Entity>(e => e.Entidad == "TipoArticulo")).LogRequired = false;
            Save();
        }
    }
}
