using System;
using System.Linq;
using Cyrinex.Expertis.Engine.DataObjects;
using Manager.Models;
using NUnit.Framework;

namespace Manager.Tests
{
    /// <summary>
    /// What the console's window model (MainViewModel, a WPF type that does not load under Mono)
    /// is to the rest of the program through AppManager: the shell told of every change and of the
    /// menus to read again. It keeps, as the window's model does, whether the repository holds
    /// changes to save.
    /// </summary>
    internal class ConsoleShell : IShell
    {
        public bool HasUnsavedChanges { get; private set; }
        public int MenuListRefreshes { get; private set; }

        public void NotifyDataChanged()
        {
            SetHasUnsavedChanges(RepositoryChanges.Pending);
        }

        public void SetHasUnsavedChanges(bool hasUnsavedChanges)
        {
            HasUnsavedChanges = hasUnsavedChanges;
        }

        public void RefreshMenuList()
        {
            MenuListRefreshes++;
        }
    }

    /// <summary>
    /// A fixture of the console's jobs: the session opened once (ManagerSession), the shell in
    /// AppManager, and before each test a repository that reads the system database afresh, as
    /// the console does when it starts.
    /// </summary>
    public abstract class ConsoleFixture
    {
        internal ConsoleShell Shell { get; private set; }

        [OneTimeSetUp]
        public void OpenConsole()
        {
            ManagerSession.Open();
            Shell = new ConsoleShell();
            AppManager.Init(Shell);
        }

        [OneTimeTearDown]
        public void CloseConsole()
        {
            ManagerSession.Close();
        }

        [SetUp]
        public void FreshRepository()
        {
            ModelRepository.Clear();
            Shell.SetHasUnsavedChanges(false);
        }

        /// <summary>
        /// The save of the console (MainViewModel.SaveChanges below the window): every change of
        /// the repository to the system database, then the shell is told.
        /// </summary>
        internal void Save()
        {
            RepositoryChanges.Save();
            AppManager.NotifyDataChanged();
        }

        /// <summary>
        /// The object as the system database holds it now: the repository emptied and read again.
        /// </summary>
        internal static T ReadBack<T>(Predicate<T> predicate)
        {
            ModelRepository.Clear();
            return ModelRepository.GetModel(predicate);
        }
    }
}
