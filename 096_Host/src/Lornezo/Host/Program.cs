/*
 * Entry point that creates the event log source for the configured service name if it is missing,
 * then reports a null base address setting and hands one ExpertisHost to the service control
 * manager.
 */
using System.ServiceProcess;
using System.Diagnostics;

namespace Lornezo.Host
{
    static class Program
    {
        static void Main()
        {
            // A service started by mono-service runs in that tool's domain, whose config is not this exe's.
            System.AppDomain.CurrentDomain.SetData("APP_CONFIG_FILE", System.Reflection.Assembly.GetExecutingAssembly().Location + ".config");
            if (!EventLog.SourceExists(Properties.Settings.Default.ServiceName))
                EventLog.CreateEventSource(Properties.Settings.Default.ServiceName, "Application");

            // Only null is reported, and the service still runs; OnStart skips HTTP hosting for a
            // null or empty address.
            if (Properties.Settings.Default.httpBaseNS == null)
                EventLog.WriteEntry(Properties.Settings.Default.ServiceName, "Missing Name Space 'httpBaseNS' setting in app.Config", EventLogEntryType.Error);

            ServiceBase[] ServicesToRun;
            ServicesToRun = new ServiceBase[] 
			{ 
				new ExpertisHost() 
			};
            ServiceBase.Run(ServicesToRun);
        }
    }
}
