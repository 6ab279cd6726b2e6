/*
 * Holds the application-wide settings read from the first row of the system xApplication table.
 * The constructor calls Reset, which fetches every Application row through AdminData.GetListOf and
 * hands the first one to Load, and Load copies it field by field. Calling Reset again re-reads the
 * table into the same instance. Load also passes the connection-action assembly and class names to
 * ConnectionManager, so each configuration load replaces the hook that runs on newly opened
 * database connections.
 */
using System;
using System.Collections.Generic;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Cyrinex.Expertis.Engine.DAL
{
    public class AppConfig
    {
        public AuthenticationMode Authentication;
        public string AssemblyPath;
        public string ReportPath;
        public int HostPort;
        public int HostChannel;
        public UseReportServiceValue UseReportService;
        public string ProfileClass;
        public string ProfileAssembly;
        public SecurityMode SecurityMode;
        public string IconsPath;
        public int SessionLifeTime;
        public string LoginActionClass;
        public string LoginActionAssembly;
        public int SessionIdleTimeout;
        public string DBActionClass;
        public string DBActionAssembly;
        public ReportExecutionMode ReportExecutionMode;
        public bool AllowChangePwd;
        public int PwdExpireDays;
        public int PwdHistoryCount;
        public int LoginAttempts;
        public bool ViewSmallMenuIcon;
        public bool OverrideProcesses;
        public string PwdValidateExp;
        public string PwdValidateDesc;
        public string MailServer;
        public int MailServerPort;
        public string MailServerUser;
        public string MailServerPassword;
        public bool MailServerSSL;
        public string AlertEmailFrom;
        public bool UseFastData;
        public int? FastDataPort;
        /// <summary>
        /// Stays at DateTime.MinValue until a row supplies a dictionary version.
        /// </summary>
        public DateTime DictionaryVersion = DateTime.MinValue;

        public AppConfig()
        {
            // Loading in the constructor means an AppConfig cannot be created without a readable
            // system row; any failure surfaces as an exception from the constructor itself.
            Reset();
        }

        public void Reset()
        {
            // Only the first row is used and any further rows are ignored; with zero rows the
            // method throws instead of leaving the fields at their defaults.
            List<Application> applications = AdminData.GetListOf<Application>(true);
            if (applications.Count > 0)
            {
                Load(applications[0]);
                return;
            }
            throw new Exception("No hay ningún registro en la tabla xApplication de la base de datos de sistema.");
        }

        private void Load(Application application)
        {
            // Integer codes are cast straight to enums, so a code with no matching member still
            // yields an enum value holding that number.
            Authentication = (AuthenticationMode)application.IDAutentication;
            AssemblyPath = application.AssemblyPath;
            ReportPath = application.ReportPath;
            // Nullable columns are copied only when they hold a value, so on a repeated Reset a
            // null HostPort, HostChannel, DictionaryVersion or MailServerPort keeps the value from
            // the previous load rather than going back to zero.
            if (application.HostPort.HasValue)
            {
                HostPort = application.HostPort.Value;
            }
            if (application.HostChannel.HasValue)
            {
                HostChannel = application.HostChannel.Value;
            }
            UseReportService = (UseReportServiceValue)application.UseReportService;
            if (application.DictionaryVersion.HasValue)
            {
                DictionaryVersion = application.DictionaryVersion.Value;
            }
            ProfileClass = application.ProfileClass;
            ProfileAssembly = application.ProfileAssembly;
            this.SecurityMode = (SecurityMode)application.SecurityMode;
            IconsPath = application.IconsPath;
            SessionLifeTime = application.SessionLifeTime;
            LoginActionClass = application.LoginActionClass;
            LoginActionAssembly = application.LoginActionAssembly;
            SessionIdleTimeout = application.SessionIdleTimeout;
            DBActionClass = application.DBActionClass;
            DBActionAssembly = application.DBActionAssembly;
            AllowChangePwd = application.AllowChangePwd;
            PwdExpireDays = application.PwdExpireDays;
            PwdHistoryCount = application.PwdHistoryCount;
            LoginAttempts = application.LoginAttempts;
            ViewSmallMenuIcon = application.ViewSmallMenuIcon;
            OverrideProcesses = application.OverrideProcesses;
            this.ReportExecutionMode = (ReportExecutionMode)application.ReportExecutionMode;
            PwdValidateExp = application.PwdValidateExp;
            PwdValidateDesc = application.PwdValidateDesc;
            MailServer = application.MailServer;
            if (application.MailServerPort.HasValue)
            {
                MailServerPort = application.MailServerPort.Value;
            }
            MailServerUser = application.MailServerUser;
            MailServerPassword = application.MailServerPassword;
            MailServerSSL = application.MailServerSSL;
            AlertEmailFrom = application.AlertEmailFrom;
            UseFastData = application.UseFastData;
            // Unlike the other ports, FastDataPort stays nullable, so a missing value is carried
            // through as null.
            FastDataPort = application.FastDataPort;
            // Each of these ConnectionManager setters drops its cached action object, so the next
            // connection opened while a session exists rebuilds the action from these values.
            ConnectionManager.DBActionAssembly = DBActionAssembly;
            ConnectionManager.DBActionClass = DBActionClass;
        }
    }
}
