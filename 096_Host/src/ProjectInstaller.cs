/*
 * Installs the executable as an automatically started service under LocalSystem. Designer defaults
 * supply the name and display name. The constructor then replaces each with the matching
 * applicationSettings value from the exe's .config file when that value is present and non-empty.
 * This lets the installed name match the name the running service reads from the same settings.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Configuration.Install;
using System.Diagnostics;
using System.ServiceProcess;
using System.Xml;
using System.IO;
using System.Reflection;


[RunInstaller(true)]
public class ProjectInstaller : System.Configuration.Install.Installer
{
    //Installer overrides Dispose to clean up the component list.
    private System.ComponentModel.IContainer components = null;
    internal ServiceProcessInstaller ServiceProcessInstaller1;
    internal ServiceInstaller ServiceInstaller1;

    public ProjectInstaller()
    {

        // This call is required by the Designer.
        InitializeComponent();
        string path = System.Reflection.Assembly.GetExecutingAssembly().Location;

        var configFilePath = path + ".config";

        if (File.Exists(configFilePath))
        {
            // Any SystemException while loading or querying the config, such as malformed XML, is
            // swallowed, and the designer defaults stay in place.
            try
            {
                var xmlDoc = new XmlDocument();
                xmlDoc.Load(configFilePath);

                // The XPath selects the value element of the setting whose name attribute is
                // ServiceName, within the Settings section.
                var xmlNode = xmlDoc.SelectSingleNode("//applicationSettings/Lornezo.Host.Properties.Settings/setting[@name=\"ServiceName\"]/value");
                if(xmlNode != null)
                {
                    if(!string.IsNullOrEmpty(xmlNode.InnerText))
                    {
                        this.ServiceInstaller1.ServiceName = xmlNode.InnerText;
                    }
                }

                xmlNode = xmlDoc.SelectSingleNode("//applicationSettings/Lornezo.Host.Properties.Settings/setting[@name=\"DisplayName\"]/value");
                if (xmlNode != null)
                {
                    if (!string.IsNullOrEmpty(xmlNode.InnerText))
                    {
                        this.ServiceInstaller1.DisplayName = xmlNode.InnerText;
                    }
                }

            }
            catch (SystemException)
            { 
            }
        }


    }

    protected override void Dispose(bool disposing)
    {
        if (disposing)
        {
            if ((components != null))
                components.Dispose();
        }
        base.Dispose(disposing);
    }


    //Required by Designer
    //Do not modify it using the code editor.
    [System.Diagnostics.DebuggerStepThrough]
    private void InitializeComponent()
    {
        this.ServiceProcessInstaller1 = new System.ServiceProcess.ServiceProcessInstaller();
        this.ServiceInstaller1 = new System.ServiceProcess.ServiceInstaller();
        // 
        // ServiceProcessInstaller1
        // 
        this.ServiceProcessInstaller1.Account = System.ServiceProcess.ServiceAccount.LocalSystem;
        this.ServiceProcessInstaller1.Password = null;
        this.ServiceProcessInstaller1.Username = null;
        // 
        // ServiceInstaller1
        // 
        this.ServiceInstaller1.Description = "Servicio Host de Expertis 5.0 R2";
        this.ServiceInstaller1.DisplayName = "Expertis Host 5.0 R2";
        this.ServiceInstaller1.ServiceName = "ExpertisHost5R2";
        this.ServiceInstaller1.StartType = System.ServiceProcess.ServiceStartMode.Automatic;
        // 
        // ProjectInstaller
        // 
        this.Installers.AddRange(new System.Configuration.Install.Installer[] {
        this.ServiceProcessInstaller1,
        this.ServiceInstaller1});

    }
}
