/*
 * Drives process extensions, business assemblies, server file uploads and alerts through the
 * console's services and helpers, saving through the base fixture and reading back from an emptied
 * repository. The process test lists a business assembly's entity update processes through
 * ManagerService and disables one task with ExtensionHelper. It then checks that the stored
 * process id maps back to the same process kind and task count. The upload test sends a temporary
 * file through LibrariesModel while a WinForms timer closes any modal dialog. Each test that adds
 * rows or files removes them at its end.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine.UI;
using Manager.Models;
using Manager.UIModels;
using NUnit.Framework;
using Business = Cyrinex.Expertis.Engine.SystemDataObjects.Business;

namespace Manager.Tests
{
    /// <summary>
    /// Processes and their tasks (ProcessViewModel, ProcessConfigViewModel, ExtensionHelper), the
    /// business assemblies the clients update (BusinessesViewModel), the server's files
    /// (DllUpdatesViewModel) and the alerts (AlertsViewModel): what they do below their windows.
    /// </summary>
    [TestFixture]
    public class ExtensibilityTests : ConsoleFixture
    {
        [Test]
        public void DisablingATaskOfAnEntitysUpdateProcessIsSavedAndReadAsThatProcessAgain()
        {
            // ProcessConfigViewModel: the processes of a business assembly, one entity's update.
            ManagerService service = new ManagerService();
            // The first entity update process with at least one task is chosen; First throws if
            // the assembly has none.
            ProcessDefinitionInfo update = service.GetAssemblyProcesses("Expertis.Business.Negocio", true)
                .Where(p => p.ProcessType == ProcessType.EntityUpdate)
                .First(p => service.GetProcessTasks(p).Count > 0);
            TaskInfo task = service.GetProcessTasks(update).First();

            // GetProcessData: the process's key is its name and its kind; DisableTask.
            string processId = update.Name + "+" + EntityProcess.Update;
            ProcessData process = ModelRepository.GetNewModel<ProcessData>();
            process.ProcessID = processId;
            process.AssemblyName = update.AssemblyName;
            process.ClassFullName = update.FullName;
            // DisableTask records the change against the process; the ProcessTaskChange read below
            // carries the Disable type and the task's id.
            ExtensionHelper.DisableTask(process, task);
            Save();

            ProcessData saved = ReadBack<ProcessData>(p => p.ProcessID == processId);
            Assert.IsNotNull(saved);
            // The ReadBack just above left the repository freshly read, so this lookup sees the
            // saved change row.
            ProcessTaskChange change = ModelRepository.GetModel<ProcessTaskChange>(c => c.ProcessID == processId);
            Assert.AreEqual((int)TaskChangeType.Disable, change.ChangeType);
            Assert.AreEqual(task.TaskID, change.RelativeTaskID);

            // ProcessViewModel.BuildTaskList reads the saved process's tasks back as that kind.
            Assert.AreEqual(ProcessType.EntityUpdate, ExtensionHelper.GetProcessTypeFormProcessId(processId));
            // The definition is rebuilt only from the saved row and the kind parsed from its id,
            // so equal task counts show the stored process resolves to the same tasks.
            ProcessDefinitionInfo again = new ProcessDefinitionInfo
            {
                FullName = saved.ClassFullName,
                AssemblyName = saved.AssemblyName,
                Name = update.Name,
                ProcessType = ExtensionHelper.GetProcessTypeFormProcessId(processId)
            };
            Assert.AreEqual(service.GetProcessTasks(update).Count, service.GetProcessTasks(again).Count);

            // Both rows the test created are deleted and written by one Save.
            ModelRepository.DeleteModel(change);
            ModelRepository.DeleteModel(saved);
            Save();
            Assert.IsNull(ReadBack<ProcessData>(p => p.ProcessID == processId));
        }

        [Test]
        public void AProcessIdWithoutAKindIsAPlainProcess()
        {
            // An id without a plus-separated kind is a plain process, and one ending in +Addnew is
            // an entity add-new process.
            Assert.AreEqual(ProcessType.Process, ExtensionHelper.GetProcessTypeFormProcessId("Cyrinex.Expertis.Business.Negocio.Recalcular"));
            Assert.AreEqual(ProcessType.EntityAddnew, ExtensionHelper.GetProcessTypeFormProcessId("Seccion+Addnew"));
        }

        [Test]
        public void ABusinessAssemblyIsAddedAndRemoved()
        {
            // BusinessesViewModel.AddNewEntityBase, the assembly typed in.
            var business = new BusinessUIModel();
            business.InitialiseNewData();
            business.Assembly = "Expertis.Business.Consola";
            // The assembly name is the only field typed before IsValid is checked.
            Assert.IsTrue(business.IsValid);
            Save();

            Business saved = ReadBack<Business>(b => b.Assembly == "Expertis.Business.Consola");
            Assert.IsNotNull(saved);
            ModelRepository.DeleteModel(saved);
            Save();
            Assert.IsNull(ReadBack<Business>(b => b.Assembly == "Expertis.Business.Consola"));
        }

        [Test]
        public void AnAssemblyUploadedIsWrittenOnTheServerAndListedWithItsDate()
        {
            // DllUpdatesViewModel: an assembly picked (AddItem), then Accept; an error would show
            // the console's error dialog, closed here so that the test fails instead of waiting.
            string local = Path.Combine(Path.GetTempPath(), "Consola.Subida.dll");
            // The file holds three bytes, which are compared byte for byte with the server's copy.
            File.WriteAllBytes(local, new byte[] { 1, 2, 3 });
            // A fixed UTC write time is set on the local file and compared exactly with the time
            // the server's listing reports.
            DateTime written = new DateTime(2026, 1, 2, 3, 4, 5, DateTimeKind.Utc);
            File.SetLastWriteTimeUtc(local, written);
            var model = new LibrariesModel();
            var dialogs = new List<string>();
            // A modal dialog's own message loop lets this timer fire every 200 ms; each tick
            // closes the modal forms open and records their captions, so an error dialog fails the
            // test instead of blocking it.
            using (var answer = new System.Windows.Forms.Timer { Interval = 200, Enabled = true })
            {
                answer.Tick += (s, e) => System.Windows.Forms.Application.OpenForms.Cast<System.Windows.Forms.Form>()
                    .Where(f => f.Modal).ToList().ForEach(f => { dialogs.Add(f.Text); f.Close(); });
                model.UpdateAndRecycle(new List<ExpertisFile> { model.GetExpertisFile(new FileInfo(local), ExpertisFileType.Assembly) });
            }
            Assert.IsEmpty(dialogs);

            // Single fails if the uploaded file is missing from the server's listing or listed
            // twice.
            var onServer = model.RemoteServerLibraries(ExpertisFileType.Assembly).Single(b => Path.GetFileName(b.Assembly) == "Consola.Subida.dll");
            Assert.AreEqual(written, onServer.LastWriteTimeUtc);
            string uploaded = Path.Combine(Global.GetServerAppPath(), "Consola.Subida.dll");
            CollectionAssert.AreEqual(new byte[] { 1, 2, 3 }, File.ReadAllBytes(uploaded));
            // Both the server's copy and the local file are removed.
            File.Delete(uploaded);
            File.Delete(local);
        }

        [Test]
        public void ANewAlertBelongsToTheSessionsUserAndIsSavedAndDeleted()
        {
            // AlertsViewModel.AddNewEntityBase, then the alert's description, entity and trigger
            // as the alert's editor sets them.
            Alert alert = ModelRepository.GetNewModel<Alert>();
            // Id, type and owner are set before the UI model wraps the alert; the owner is the
            // user of the session the fixture opened.
            alert.IdAlert = Guid.NewGuid();
            alert.AlertType = (int)AlertType.Message;
            alert.IdUsuario = ExpertisApp.Token.UserID;
            var model = new AlertUIModel(alert);
            model.InitialiseNewData();
            // The first entity in the alert helper's list; its name is compared with
            // EntityDescription after the read-back.
            Entity entity = AlertHelper.GetEntityList().First();
            alert.Description = "Aviso de la consola";
            alert.IdEntidad = entity.IDEntidad;
            alert.ActionTrigger = (int)AlertTrigger.Time;
            // A minute of the day: 8 * 60 gives 480.
            alert.ExecuteAtMinuteOfDay = 8 * 60;
            Save();

            var saved = new AlertUIModel(ReadBack<Alert>(a => a.IdAlert == alert.IdAlert));
            Assert.AreEqual("Aviso de la consola", saved.Name);
            Assert.AreEqual(AlertTrigger.Time, saved.Trigger);
            Assert.AreEqual(ExpertisApp.Token.UserID, saved.Owner);
            Assert.AreEqual(entity.Entidad, saved.EntityDescription);

            // The alert is deleted through the UI model's data object.
            ModelRepository.DeleteModel(saved.Data);
            Save();
            Assert.IsNull(ReadBack<Alert>(a => a.IdAlert == alert.IdAlert));
        }
    }
}
