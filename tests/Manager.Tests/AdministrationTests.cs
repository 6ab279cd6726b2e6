using System;
using System.Linq;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;
using Manager.UIModels;
using NUnit.Framework;

namespace Manager.Tests
{
    /// <summary>
    /// Enterprises, databases, users, groups, machines, load balancers and the application's
    /// settings: what their view models (EnterprisesViewModel, DatabasesViewModel, UsersViewModel,
    /// GroupsViewModel, MachinesViewModel, LoadBalancersViewModel, ApplicationConfigViewModel) do
    /// below their windows, through the same UI models and repository, against the seeded system
    /// database.
    /// </summary>
    [TestFixture]
    public class AdministrationTests : ConsoleFixture
    {
        static readonly Guid EnterpriseId = new Guid("e0000000-0000-0000-0000-000000000001");
        static readonly Guid DatabaseId = new Guid("d0000000-0000-0000-0000-000000000001");
        static readonly Guid AdminGroupId = new Guid("90000000-0000-0000-0000-000000000001");
        static readonly Guid LanguageId = new Guid("a0000000-0000-0000-0000-000000000001");

        [Test]
        public void AnEnterprisesChangeIsSavedAndTheShellKnowsWhenThereIsSomethingToSave()
        {
            var enterprise = new EnterpriseUIModel(ModelRepository.GetModel<Enterprise>(e => e.IDEmpresa == EnterpriseId));
            Assert.AreEqual("Empresa", enterprise.Name);
            string cif = enterprise.CIF;

            enterprise.CIF = "B12345678";
            Assert.IsTrue(Shell.HasUnsavedChanges);
            Save();
            Assert.IsFalse(Shell.HasUnsavedChanges);

            var saved = new EnterpriseUIModel(ReadBack<Enterprise>(e => e.IDEmpresa == EnterpriseId));
            Assert.AreEqual("B12345678", saved.CIF);
            saved.CIF = cif;
            Save();
        }

        [Test]
        public void ADatabasesDescriptionIsSaved()
        {
            var database = new DatabaseUIModel(ModelRepository.GetModel<DataBase>(d => d.IDBasedatos == DatabaseId));
            string description = database.DataBaseDescription;
            Assert.AreEqual("Empresa", database.EnterpriseDisplay);

            database.DataBaseDescription = "Datos de la consola";
            Save();

            var saved = new DatabaseUIModel(ReadBack<DataBase>(d => d.IDBasedatos == DatabaseId));
            Assert.AreEqual("Datos de la consola", saved.DataBaseDescription);
            saved.DataBaseDescription = description;
            Save();
        }

        [Test]
        public void ANewUserIsSavedWithItsPasswordEncryptedAndThenDeleted()
        {
            // UsersViewModel.AddNewEntityBase, the detail's fields, the password box.
            var user = new UserUIModel();
            user.InitialiseNewData();
            user.UserName = "consola";
            user.EnterpriseID = EnterpriseId;
            user.DatabaseID = DatabaseId;
            user.GroupID = AdminGroupId;
            user.LanguageID = LanguageId;
            user.NewPassword = "clave";
            Assert.IsTrue(user.IsValid);
            Save();

            var saved = new UserUIModel(ReadBack<User>(u => u.CUsuario == "consola"));
            Assert.AreEqual("Administradores", saved.GroupDisplay);
            ApplicationService service = new ApplicationService();
            Assert.AreEqual(service.EncryptPassword("clave"), saved.Pwd);

            // MasterDetailViewModel.DeleteCurrentSelectedItem.
            ModelRepository.DeleteModel(saved.Data);
            Save();
            Assert.IsNull(ReadBack<User>(u => u.CUsuario == "consola"));
        }

        [Test]
        public void TheUsersListIsSearchedByEveryWordTyped()
        {
            // UsersViewModel's search box: every word must be in one of the searched columns.
            var users = ModelRepository.GetList<User>().Select(u => new UserUIModel(u)).ToList();
            IFilterMachine filter = FilterMachine.CompileFilterLambda(typeof(UserUIModel),
                new System.Collections.Generic.List<string> { "UserName", "GroupDisplay", "EnterpriseDisplay" });

            filter.FilterText = "ADMIN empresa";
            Assert.AreEqual(new[] { "admin" }, filter.Filter(users).Cast<UserUIModel>().Select(u => u.UserName).ToArray());
            filter.FilterText = "admin ventas";
            Assert.IsFalse(filter.Filter(users).Cast<UserUIModel>().Any());
        }

        [Test]
        public void TheUsersSelectorSearchesTheirNamesAfterTheUsersListWasSearched()
        {
            // UsersViewModel's search box, then the selector that adds users to a group
            // (WorkspaceHelper.LoadSelector), which searches the users' names alone.
            var users = ModelRepository.GetList<User>().Select(u => new UserUIModel(u)).ToList();
            FilterMachine.CompileFilterLambda(typeof(UserUIModel),
                new System.Collections.Generic.List<string> { "UserName", "GroupDisplay", "EnterpriseDisplay" });
            IFilterMachine selector = FilterMachine.CompileSearchLambda(typeof(UserUIModel), "Name");

            selector.FilterText = "empresa";
            Assert.IsFalse(selector.Filter(users).Cast<UserUIModel>().Any());
            selector.FilterText = "adm";
            Assert.AreEqual(new[] { "admin" }, selector.Filter(users).Cast<UserUIModel>().Select(u => u.UserName).ToArray());
        }

        [Test]
        public void ANewDatabaseWithNoEnterpriseYetIsSearchedWithTheOthers()
        {
            // DatabasesViewModel.AddNewEntityBase puts the new row in the list that its search box
            // filters, on the columns of GetFilterableProperties.
            var added = new DatabaseUIModel();
            added.InitialiseNewData();
            added.DataBaseName = "Consola";
            var databases = ModelRepository.GetList<DataBase>().Select(d => new DatabaseUIModel(d)).ToList();
            IFilterMachine filter = FilterMachine.CompileFilterLambda(typeof(DatabaseUIModel),
                new System.Collections.Generic.List<string> { "DataBaseName", "DataBaseDescription", "ConnectionString", "EnterpriseDisplay", "MenuDisplay" });

            filter.FilterText = "empresa";
            Assert.AreEqual(new[] { DatabaseId }, filter.Filter(databases).Cast<DatabaseUIModel>().Select(d => d.IDBasedatos).ToArray());
        }

        [Test]
        public void AGroupKeepsItsProgramsAndEntityRestrictionsAndDeletingItTakesItsEntities()
        {
            // GroupsViewModel: a new group, then its details as AddNewEntityDetail adds them.
            var group = new GroupUIModel();
            group.InitialiseNewData();
            group.GroupDisplay = "Consultores";
            group.EnterpriseID = EnterpriseId;
            Guid groupId = group.GroupID;

            Program program = ModelRepository.GetModel<Program>(p => p.Alias == "CIMNTO");
            GroupProgram groupProgram = ModelRepository.GetNewModel<GroupProgram>();
            groupProgram.IDGrupo = groupId;
            groupProgram.IDPrograma = program.IDPrograma;

            Entity entity = ModelRepository.GetList<Entity>().OrderBy(e => e.Entidad).First();
            GroupEntity groupEntity = ModelRepository.GetNewModel<GroupEntity>();
            groupEntity.IDGrupo = groupId;
            groupEntity.IDEntidad = entity.IDEntidad;
            new GroupEntityUIModel(groupEntity).IsDenyDelete = true;
            Save();

            Assert.IsNotNull(ReadBack<Group>(g => g.IDGrupo == groupId));
            Assert.IsNotNull(ModelRepository.GetModel<GroupProgram>(gp => gp.IDGrupo == groupId && gp.IDPrograma == program.IDPrograma));
            var restriction = new GroupEntityUIModel(ModelRepository.GetModel<GroupEntity>(ge => ge.IDGrupo == groupId));
            Assert.IsTrue(restriction.IsDenyDelete);

            // The group's programs are the view model's to remove; its entities go with it (the
            // engine's delete rule).
            ModelRepository.DeleteModel(ModelRepository.GetModel<GroupProgram>(gp => gp.IDGrupo == groupId));
            ModelRepository.DeleteModel(ModelRepository.GetModel<Group>(g => g.IDGrupo == groupId));
            Save();
            Assert.IsNull(ReadBack<Group>(g => g.IDGrupo == groupId));
            Assert.IsFalse(ModelRepository.GetList<GroupEntity>(ge => ge.IDGrupo == groupId).Any());
        }

        [Test]
        public void AMachinesSettingsAreSaved()
        {
            var machine = new MachineUIModel(ModelRepository.GetModel<Machine>(m => m.DescMaquina == "PUESTO-CONSOLA"));
            Assert.AreEqual("admin", machine.UserDisplay);
            int timeout = machine.SessionIdleTimeout;

            machine.SessionIdleTimeout = 15;
            Save();

            var saved = new MachineUIModel(ReadBack<Machine>(m => m.DescMaquina == "PUESTO-CONSOLA"));
            Assert.AreEqual(15, saved.SessionIdleTimeout);
            saved.SessionIdleTimeout = timeout;
            Save();
        }

        [Test]
        public void ALoadBalancerIsAddedAndRemoved()
        {
            // LoadBalancersViewModel: a new row, its machine typed in.
            var balancer = new LoadBalancerUIModel();
            balancer.InitialiseNewData();
            balancer.Machine = "SERVIDOR-2";
            Save();

            var saved = ReadBack<LoadBalance>(l => l.Machine == "SERVIDOR-2");
            Assert.IsNotNull(saved);
            ModelRepository.DeleteModel(saved);
            Save();
            Assert.IsNull(ReadBack<LoadBalance>(l => l.Machine == "SERVIDOR-2"));
        }

        [Test]
        public void TheApplicationsSettingsAreSaved()
        {
            // ApplicationConfigViewModel edits the one row of the application's settings.
            Application settings = ModelRepository.GetList<Application>().Single();
            int lifeTime = settings.SessionLifeTime;

            settings.SessionLifeTime = 45;
            Save();

            Application saved = ReadBack<Application>(a => true);
            Assert.AreEqual(45, saved.SessionLifeTime);
            saved.SessionLifeTime = lifeTime;
            Save();
        }
    }
}
