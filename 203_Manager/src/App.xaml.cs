/*
 * Starts the application by opening the engine session from the shell configuration file, merging
 * the view data templates into the application resources and loading the engine dictionary. Only
 * users whose group is admin get the main window, built around a MainViewModel that AppManager
 * also holds; other users see a localized message and the application shuts down. Any exception
 * during startup is shown and ends the application, while later unhandled UI-thread exceptions are
 * shown and then swallowed.
 */
using System;
using System.Windows;
using Manager.Properties;
using Manager.Windows;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.UI;
using Manager.ViewModels;
using System.Globalization;
using System.Windows.Markup;

namespace Manager
{
    /// <summary>
    /// Interaction logic for App.xaml
    /// </summary>
    public partial class App : Application
    {
        public static Type CurrentDetailType { get; set; }

        static App()
        {
            // Without this override WPF elements use en-US as their Language, so bound numbers and
            // dates would ignore the user's culture.
            FrameworkElement.LanguageProperty.OverrideMetadata(typeof(FrameworkElement),
               new FrameworkPropertyMetadata(XmlLanguage.GetLanguage(CultureInfo.CurrentCulture.IetfLanguageTag)));
        }

        private void Application_Startup(object sender, StartupEventArgs e)
        {
            try
            {
                // A failed open stops here, before any resources are loaded or any window is
                // created.
                if (!ExpertisApp.Open("Expertis.Engine.UI.Shell.exe.config", false, SessionInfo.All, true, true))
                {
                    Application.Current.Shutdown();
                    return;
                }

                bool appDisabled = false;

                ResourceDictionary dataTemplateDictionary = Application.LoadComponent(new Uri("../themes/dataTemplates/ViewDataTemplate.xaml", UriKind.Relative)) as ResourceDictionary;
                Resources.MergedDictionaries.Add(dataTemplateDictionary);


                ExpertisApp.GetDictionary();

                if (ExpertisApp.Token.Group.IsAdmin)
                {
                    // The same view model instance is registered with AppManager and used as the
                    // window's DataContext.
                    MainViewModel mainView = new MainViewModel();
                    AppManager.Init(mainView);
                    var window = new MainWindow() { DataContext = mainView };
                    AppManager.ShellView = window;
                    window.Show();
                }
                else
                {
                    MessageBox.Show(LocalisationProvider.GetLocalisedMessage(MessageResources.UserIsNotAdmin));
                    appDisabled = true;
                }

                // Runs on both paths, so the splash is closed before a non-admin user's shutdown.
                ExpertisApp.CloseSplash();

                if (appDisabled)
                {
                    Application.Current.Shutdown();
                }
            }
            catch (Exception ex)
            {
                ExceptionViewer.Show(ex, LocalisationProvider.GetLocalisedText(TextResources.Error));
                Application.Current.Shutdown();
            }
        }

        private void Application_DispatcherUnhandledException(object sender, System.Windows.Threading.DispatcherUnhandledExceptionEventArgs e)
        {
            ExceptionViewer.Show(e.Exception, LocalisationProvider.GetLocalisedText(TextResources.UnexpectedError));
            // Marking the exception handled keeps the application running instead of letting WPF
            // terminate it.
            e.Handled = true;
        }
    }
}
