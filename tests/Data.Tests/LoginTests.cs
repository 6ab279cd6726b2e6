/*
 * Drives the AdminData calls behind a login against the seeded database: password check, login
 * data copied into a TokenInfo, the user's menu tree, the counting of bad logins, and the thread
 * context built from a session token. Each AdminData call runs inside a TestSession.EnterCall
 * scope. Tests that add rows save them with SetData and CommitTx and remove them again before they
 * end. AdminId and MenuRoot are the ids the asserts expect for the admin user and its menu.
 */
using System;
using System.Data;
using System.Linq;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Program = Cyrinex.Expertis.Engine.SystemDataObjects.Program;
using Expertis.TestSupport;
using NUnit.Framework;

namespace Data.Tests
{
    // The system procedures and AdminData calls behind a login, through SqlAdminData's path and the
    // SQL Server stand-in against the local PostgreSQL (db/setup.sh).
    [TestFixture]
    public class LoginTests
    {
        static readonly Guid AdminId = new Guid("c0000000-0000-0000-0000-000000000001");
        static readonly Guid MenuRoot = new Guid("b0000000-0000-0000-0000-000000000001");

        [OneTimeSetUp]
        public void Open() { TestSession.Open(); }

        [OneTimeTearDown]
        public void Close() { TestSession.Close(); }

        [Test]
        public void ValidateUserAcceptsThePasswordAndRefusesAWrongOne()
        {
            using (TestSession.EnterCall())
            {
                // The right password, a wrong one and an unknown user; only the first is accepted.
                Assert.IsTrue(AdminData.ValidateUser("admin", "admin", TestSession.EnterpriseId));
                Assert.IsFalse(AdminData.ValidateUser("admin", "Admin1", TestSession.EnterpriseId));
                Assert.IsFalse(AdminData.ValidateUser("nadie", "admin", TestSession.EnterpriseId));
            }
        }

        [Test]
        public void GetLoginDataReadsTheUsersLoginData()
        {
            using (TestSession.EnterCall())
            {
                // One row for the admin user under the given authentication mode and enterprise.
                DataTable login = AdminData.GetLoginData("admin", AuthenticationMode.ExpertisAuthentication, TestSession.EnterpriseId);
                Assert.AreEqual(1, login.Rows.Count);
                TokenInfo token = new TokenInfo();
                // CopyLoginData fills the token from the row, so each assert below checks one
                // column of the login data as the token exposes it.
                AdminData.CopyLoginData(token, login.Rows[0]);
                Assert.AreEqual(AdminId, token.UserID);
                Assert.AreEqual("Administradores", token.Group.GroupName);
                Assert.IsTrue(token.Group.IsAdmin);
                Assert.AreEqual(TestSession.EnterpriseId, token.Enterprise.EnterpriseID);
                Assert.AreEqual(MenuRoot, token.IDMenu);
                // The same database id the new user in the bad-login test is given.
                Assert.AreEqual(new Guid("d0000000-0000-0000-0000-000000000001"), token.DataBase.DataBaseID);
                Assert.IsFalse((bool)login.Rows[0]["Locked"]);
            }
        }

        [Test]
        public void GetUserMenuProgramsLoadsTheUsersMenu()
        {
            var area = new MenuItem { MenuItemID = Guid.NewGuid(), MenuItemDesc = "Área de prueba", Type = 1 };
            var link = new MenuItemChildren { MenuItemID = MenuRoot, ChildMenuItemID = area.MenuItemID, MainMenuItemID = MenuRoot, Order = 99 };
            var program = new Program { IDPrograma = Guid.NewGuid(), Alias = "PRUEBAMENU", Caption = "Programa de prueba", FormCaption = "Programa de prueba", Assembly = "Expertis.Pruebas", Class = "Pruebas.Programa" };
            // An area under the root menu, the link that hangs it there, a program, and the item
            // placing the program in the area.
            var item = new MenuItemProgram { MenuItemID = area.MenuItemID, MainMenuItemID = MenuRoot, ProgramID = program.IDPrograma, Order = 1 };
            using (TestSession.EnterCall())
            {
                // All four are saved in one SetData call and committed together.
                AdminData.SetData(new IDataObject[] { area, link, program, item }, true);
                AdminData.CommitTx(true);
            }
            // The finally block removes the rows even when an assert fails, so other tests see the
            // menu unchanged.
            try
            {
                using (TestSession.EnterCall())
                {
                    DataSet menu = AdminData.GetUserMenuPrograms(AdminId);
                    // Three tables are expected; the first is the menu tree and the second the
                    // user's programs.
                    Assert.AreEqual(3, menu.Tables.Count);
                    DataRow[] tree = menu.Tables[0].Rows.Cast<DataRow>().ToArray();
                    DataRow areaRow = tree.Single(r => (string)r["menudesc"] == "Área de prueba");
                    DataRow programRow = tree.Single(r => r["menuid"].Equals(program.IDPrograma));
                    // Tree rows link through ID and parent, so the program row's parent is its
                    // area's ID.
                    Assert.AreEqual(areaRow["ID"], programRow["parent"], "the program hangs below its area");
                    // The program's row carries Type 4, while the area was saved with Type 1.
                    Assert.AreEqual(4, programRow["Type"]);
                    DataRow userProgram = menu.Tables[1].Rows.Cast<DataRow>().Single(r => r["IdPrograma"].Equals(program.IDPrograma));
                    Assert.AreEqual("Pruebas.Programa", userProgram["Class"]);
                }
            }
            finally
            {
                using (TestSession.EnterCall())
                {
                    // Each object is marked deleted, then saved as children first: the item before
                    // the program and area, the link before the area.
                    item.Delete(); program.Delete(); link.Delete(); area.Delete();
                    AdminData.SetData(new IDataObject[] { item, program, link, area }, true);
                    AdminData.CommitTx(true);
                }
            }
        }

        // xApplication.LoginAttempts (5 in the seed): each bad login counts, the fifth locks the
        // user; clearing the count leaves the lock.
        [Test]
        public void BadLoginsAreCountedAndLockTheUserAtTheLimit()
        {
            // A new user with a random login name, so the bad-login count starts from nothing.
            var user = new User
            {
                IDUsuario = Guid.NewGuid(), CUsuario = "prueba" + Guid.NewGuid().ToString("N").Substring(0, 8), IDAutentication = 1,
                IDIdioma = new Guid("a0000000-0000-0000-0000-000000000001"), IDGrupo = new Guid("90000000-0000-0000-0000-000000000001"),
                IDEmpresa = TestSession.EnterpriseId, IDBaseDatos = new Guid("d0000000-0000-0000-0000-000000000001"),
                Pwd = "clave", LastPwdChange = DateTime.Today
            };
            using (TestSession.EnterCall())
            {
                AdminData.SetData(user, true);
                // Four bad logins: the count reads 4 and the user is not yet locked.
                for (int i = 1; i <= 4; i++)
                    AdminData.RegisterBadLogin(user.IDUsuario);
                DataRow row = AdminData.GetLoginData(user.CUsuario, AuthenticationMode.ExpertisAuthentication, TestSession.EnterpriseId).Rows[0];
                Assert.AreEqual(4, row["LoginAttempts"]);
                Assert.IsFalse((bool)row["Locked"]);

                // The fifth reaches the limit and locks the user.
                AdminData.RegisterBadLogin(user.IDUsuario);
                row = AdminData.GetLoginData(user.CUsuario, AuthenticationMode.ExpertisAuthentication, TestSession.EnterpriseId).Rows[0];
                Assert.IsTrue((bool)row["Locked"]);

                // Clearing resets the count to 0 and leaves the lock set.
                AdminData.ClearBadLogins(user.IDUsuario);
                row = AdminData.GetLoginData(user.CUsuario, AuthenticationMode.ExpertisAuthentication, TestSession.EnterpriseId).Rows[0];
                Assert.AreEqual(0, row["LoginAttempts"]);
                Assert.IsTrue((bool)row["Locked"]);

                // The user is deleted and saved in the same call before the commit, so the test
                // leaves no user behind.
                user.Delete();
                AdminData.SetData(user, true);
                AdminData.CommitTx(true);
            }
        }

        // A call carries its session from the CallContext into the thread's context (088 CtxSink,
        // 089 ThreadContext.Create); a call for an ended session is refused and leaves the thread
        // free for the next call.
        [Test]
        public void ACallTakesItsSessionFromTheCacheAndAnEndedOneIsRefused()
        {
            // A context built from the test session's token: inside it, the token's user and
            // AdminData's session info are the session's own.
            using (ThreadContext context = ThreadContext.Create(new SessionInformation(TestSession.Token.Token), true))
            {
                Assert.AreEqual("admin", context.TokenInfo.UserName);
                Assert.AreEqual(TestSession.Token.Token, AdminData.GetSessionInfo().Token);
            }

            // A new Guid names no open session, so Create throws SystemException with the
            // not-started message.
            SystemException refused = Assert.Throws<SystemException>(() => ThreadContext.Create(new SessionInformation(Guid.NewGuid()), true));
            StringAssert.Contains("La sesión no se ha iniciado", refused.Message);
            // After the refusal the thread has no current context.
            Assert.IsNull(ThreadContext.Current, "a refused call leaves no context behind");
            // A context can still be made and disposed on this thread after the refused call.
            using (ThreadContext.Create(null, false)) { }
        }
    }
}
