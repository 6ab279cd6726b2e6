namespace Lornezo.Host.Properties {
    
    
    [global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "11.0.0.0")]
    internal sealed partial class Settings : global::System.Configuration.ApplicationSettingsBase {
        
        private static Settings defaultInstance = ((Settings)(global::System.Configuration.ApplicationSettingsBase.Synchronized(new Settings())));
        
        public static Settings Default {
            get {
                return defaultInstance;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("http://localhost:8000/FederatedSearch/")]
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        public string httpBaseNS {
            get {
                return ((string)(this["httpBaseNS"]));
            }
        }
        
        [global::System.Configuration.DefaultSettingValueAttribute("ExpertisHost50R2")]
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public string ServiceName {
            get {
                return ((string)(this["ServiceName"]));
            }
        }


        [global::System.Configuration.DefaultSettingValueAttribute("Expertis Host 5.0 R2")]
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public string DisplayName {
            get {
                return ((string)(this["DisplayName"]));
            }
        }
    }
}
