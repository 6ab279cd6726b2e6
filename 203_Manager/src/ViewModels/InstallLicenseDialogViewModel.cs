/*
 * Dialog view model that carries a license identifier and a server name. The Type constructor
 * builds the view with Activator.CreateInstance, so that type needs a public parameterless
 * constructor and must derive from Window, or the cast throws.
 */
using System;
using System.Windows;
using Manager.Properties;
using Manager.UIModels;

namespace Manager.ViewModels
{
    public class InstallLicenseDialogViewModel : DialogViewModelBase
    {
        private string _licenseId;

        //--------------------------------------------------------------------------------------
        public InstallLicenseDialogViewModel(Type viewType) : this((Window)Activator.CreateInstance(viewType))
        { }

        //--------------------------------------------------------------------------------------
        public InstallLicenseDialogViewModel(Window view) : base(view)
        {}

        //--------------------------------------------------------------------------------------
        public string LicenseId
        {
            get { return _licenseId; }
            set {
                _licenseId = value;
                // Only LicenseId raises a change notification; ServerName is a plain
                // auto-property.
                OnPropertyChanged(() => LicenseId);
            }
        }

        //--------------------------------------------------------------------------------------
        public string ServerName { get; set; }
    }
}
