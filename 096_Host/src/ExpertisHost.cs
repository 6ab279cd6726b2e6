/*
 * Runs a Windows service that, when an HTTP base address is configured, reserves a wildcard form
 * of that address for Everyone and hosts two WCF endpoints under it. It then creates a worker
 * application domain whose initializer sets up the engine host. The configured service name is
 * also the event log source, both here and in the worker domain, which receives it as an
 * initializer argument. OnStop closes the two WCF hosts.
 */
using System;
using System.ComponentModel;
using System.Configuration.Install;
using System.Diagnostics;
using System.ServiceModel;
using System.ServiceProcess;

public class ExpertisHost : ServiceBase
{
    /// <summary>
    /// Static so that OnStop can reach the hosts OnStart opened; they stay null when no base
    /// address is set.
    /// </summary>
    static ServiceHost rssHost = null;
    static ServiceHost itemHost = null;
    private System.ComponentModel.IContainer components = null;
    public ExpertisHost()
    {
        InitializeComponent();
        // Replaces the name InitializeComponent just set, so the configured ServiceName is the one
        // used for the event log.
        this.ServiceName = Lornezo.Host.Properties.Settings.Default.ServiceName;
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

    [System.Diagnostics.DebuggerStepThrough]
    private void InitializeComponent()
    {
        // 
        // ExpertisHost
        // 
        this.ServiceName = "ExpertisHost5R2";
    }
    /// <summary>
    /// Runs inside the worker domain when it is created; args[0] is the service name passed from
    /// OnStart.
    /// </summary>
    static void AppDomainInitializer(string[] args)
    {
        var evtSource = args[0];

        var appdomainInitArgs = new Cyrinex.Expertis.Engine.BE.HostAppDomainInitArgs() { EventLogSource = evtSource};
        Cyrinex.Expertis.Engine.BE.HostAppDomain.InitHostDomain(appdomainInitArgs);
    }
    protected override void OnStart(string[] args)
    {
        string httpBaseNS = Lornezo.Host.Properties.Settings.Default.httpBaseNS;

        if (!string.IsNullOrEmpty(httpBaseNS))
        {
            try
            {
                // A failed reservation is only logged, and hosting is still attempted.
                RegisterBaseNamespace(httpBaseNS);
            }
            catch (Exception ex)
            {
                EventLog.WriteEntry(this.ServiceName, ex.Message);
            }
            try
            {
                Cyrinex.Expertis.Host.SyndicationService.FederatedSearch.ExpertisSearchFeed searchFeed = new Cyrinex.Expertis.Host.SyndicationService.FederatedSearch.ExpertisSearchFeed(httpBaseNS);
                // Names are appended directly, so the base must end with a slash: a base ending in
                // FederatedSearch/ gives FederatedSearch/SyndicationService.
                rssHost = new ServiceHost(searchFeed, new Uri(httpBaseNS + "SyndicationService"));

                // Both hosts share one try, so if this Open throws, the item service is not
                // started.
                rssHost.Open();
                EventLog.WriteEntry(this.ServiceName, httpBaseNS + "SyndicationService Started");

                itemHost = new ServiceHost(typeof(Cyrinex.Expertis.Host.SyndicationService.FederatedSearch.ExpertisSearchItem), new Uri(httpBaseNS + "ItemService"));
                itemHost.Open();
                EventLog.WriteEntry(this.ServiceName, httpBaseNS + "ItemService Started");
            }
            catch (Exception ex)
            {
                EventLog.WriteEntry(this.ServiceName, ex.Message);
            }
        }
        // The worker domain is created whether or not the HTTP endpoints started.
        string domainName = "WorkDomain";
        bool clickOnceSupport = true;
        AppDomainInitializer adInitializer = AppDomainInitializer;
        var args2 = new string[1];
        args2[0] = ServiceName;
        System.AppDomain newDomain;
        // Shadow copying is on in the worker domain. Its folder and config are this exe's, also where
        // the service runs in another tool's domain (mono-service).
        var setup = new System.AppDomainSetup { ApplicationBase = System.IO.Path.GetDirectoryName(typeof(ExpertisHost).Assembly.Location), ConfigurationFile = typeof(ExpertisHost).Assembly.Location + ".config", ShadowCopyFiles = clickOnceSupport ? "true" : "false", AppDomainInitializer = adInitializer, AppDomainInitializerArguments = args2 };
        newDomain = System.AppDomain.CreateDomain(domainName, null, setup);
        
    }

    protected override void OnStop()
    {
        try
        {
            // Only hosts that exist and are not already closed are closed; an exception from the
            // first Close skips the second and is logged.
            if (rssHost != null && rssHost.State != System.ServiceModel.CommunicationState.Closed)
                rssHost.Close();

            if (itemHost != null && itemHost.State != System.ServiceModel.CommunicationState.Closed)
                itemHost.Close();
        }
        catch (Exception ex)
        {
            EventLog.WriteEntry(this.ServiceName, ex.Message);
        }
    }
    public void RegisterBaseNamespace(string baseNs)
    {
        string urlToRegister = RemoveDomainName(baseNs);
        HttpNamespaceManager.Lib.HttpApi httpApi = new HttpNamespaceManager.Lib.HttpApi();

        // Nothing is done if a reservation for this exact key exists, so later starts leave it
        // unchanged.
        if (!httpApi.QueryHttpNamespaceAcls().ContainsKey(urlToRegister))
        {
            // The descriptor gives the world SID generic execute rights, and the same SID is set
            // as its group.
            var everyone = HttpNamespaceManager.Lib.AccessControl.SecurityIdentity.SecurityIdentityFromWellKnownSid(HttpNamespaceManager.Lib.AccessControl.WELL_KNOWN_SID_TYPE.WELL_KNOWN_SID_TYPE_WORLD_SID);
            var entry = new HttpNamespaceManager.Lib.AccessControl.AccessControlEntry(everyone);
            var sd = new HttpNamespaceManager.Lib.AccessControl.SecurityDescriptor();

            entry.Add(HttpNamespaceManager.Lib.AccessControl.AceRights.GenericExecute);

            sd.DACL = new HttpNamespaceManager.Lib.AccessControl.AccessControlList();
            sd.Group = everyone;
            sd.DACL.Add(entry);

            httpApi.SetHttpNamespaceAcl(urlToRegister, sd);

            EventLog.WriteEntry(this.ServiceName, baseNs + " Registed");
        }
    }

    public string RemoveDomainName(string urlPrefix)
    {
        int indexOfDomainStart = urlPrefix.IndexOf("//") + 2;
        // A slash after the host is required; without one, IndexOf returns -1 and Substring
        // throws, which OnStart logs.
        int indexOfDomainEnd = urlPrefix.IndexOf("/", indexOfDomainStart);
        string domain = urlPrefix.Substring(indexOfDomainStart, indexOfDomainEnd - indexOfDomainStart);

        if (domain.IndexOf(":") >= 0)
            domain = domain.Substring(0, domain.IndexOf(":"));

        return urlPrefix.Replace("//" + domain,"//+");

    }
}
