/*
 * Application maps the xApplication settings row, keyed by the integer IDAutentication, into one
 * object holding paths, ports, session and password limits, pairs of class and assembly names,
 * mail server settings, and report and fast-data switches. Every property is a one-line virtual
 * accessor whose setter calls SetOriginal and then writes the protected field. Clone builds the
 * copy through base.Clone() and assigns all thirty-six fields one by one, so a column added to the
 * field and property lists must also be added there or this method will not copy it.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;


namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	[Serializable()]
	[Table("xApplication")]
	public class Application : DataObjectBase<Application>
	{
		#region Variables locales
		
		/// <summary>
		/// IDAutentication is an int key, unlike the Guid keys of Alert and AlertMessage.
		/// </summary>
		protected int m_IDAutentication;
		protected string m_AssemblyPath;
		protected string m_ReportPath;
		/// <summary>
		/// HostPort, HostChannel, MailServerPort and FastDataPort are the only nullable ints, so a
		/// missing value stays null instead of reading as port 0.
		/// </summary>
		protected int? m_HostPort;
		protected int? m_HostChannel;
		/// <summary>
		/// UseReportService is an int, while AllowChangePwd, ViewSmallMenuIcon, OverrideProcesses,
		/// MailServerSSL and UseFastData are bools; this class does not check which values the int
		/// holds.
		/// </summary>
		protected int m_UseReportService;
		/// <summary>
		/// DictionaryVersion is a nullable DateTime, so a row without a value keeps null rather
		/// than a default date.
		/// </summary>
		protected DateTime? m_DictionaryVersion;
		/// <summary>
		/// The Profile, LoginAction, DBAction and Crypto settings each come as a class name plus an
		/// assembly name held in two separate strings; this class only stores them and never
		/// resolves a type.
		/// </summary>
		protected string m_ProfileClass;
		protected string m_ProfileAssembly;
		protected int m_SecurityMode;
		protected string m_IconsPath;
		/// <summary>
		/// SessionLifeTime, SessionIdleTimeout, PwdExpireDays, PwdHistoryCount and LoginAttempts
		/// are plain ints with no unit or bound enforced here, so zero or negative values are
		/// stored as given.
		/// </summary>
		protected int m_SessionLifeTime;
		protected string m_LoginActionClass;
		protected string m_LoginActionAssembly;
		protected int m_SessionIdleTimeout;
		protected string m_DBActionClass;
		protected string m_DBActionAssembly;
		protected string m_CryptoClass;
		protected string m_CryptoAssembly;
		protected bool m_AllowChangePwd;
		protected int m_PwdExpireDays;
		protected int m_PwdHistoryCount;
		protected int m_LoginAttempts;
		protected int m_ReportExecutionMode;
		protected bool m_ViewSmallMenuIcon;
		protected bool m_OverrideProcesses;
		/// <summary>
		/// PwdValidateExp and PwdValidateDesc are stored as text only; nothing in this class
		/// compiles or applies the expression.
		/// </summary>
		protected string m_PwdValidateExp;
		protected string m_PwdValidateDesc;
		protected string m_MailServer;
		protected int? m_MailServerPort;
		protected string m_MailServerUser;
		/// <summary>
		/// MailServerPassword is held, set and copied like any other string column.
		/// </summary>
		protected string m_MailServerPassword;
		protected bool m_MailServerSSL;
		protected string m_AlertEmailFrom;
		protected bool m_UseFastData;
		protected int? m_FastDataPort;
        #endregion
		#region Propiedades
		/// <summary>
		/// Although each accessor is written on one line, it keeps the same order as the other
		/// records: SetOriginal first, then the field write.
		/// </summary>
		[Column("IDAutentication", IsPrimaryKey = true)]
		public virtual int IDAutentication
		{
			get { return m_IDAutentication; }
			set { SetOriginal(); m_IDAutentication = value; }
		}
		[Column("AssemblyPath")]
		public virtual string AssemblyPath
		{
			get { return m_AssemblyPath; }
			set { SetOriginal(); m_AssemblyPath = value; }
		}
		[Column("ReportPath")]
		public virtual string ReportPath
		{
			get { return m_ReportPath; }
			set { SetOriginal(); m_ReportPath = value; }
		}
		[Column("HostPort")]
		public virtual int? HostPort
		{
			get { return m_HostPort; }
			set { SetOriginal(); m_HostPort = value; }
		}
		[Column("HostChannel")]
		public virtual int? HostChannel
		{
			get { return m_HostChannel; }
			set { SetOriginal(); m_HostChannel = value; }
		}
		[Column("UseReportService")]
		public virtual int UseReportService
		{
			get { return m_UseReportService; }
			set { SetOriginal(); m_UseReportService = value; }
		}
		[Column("DictionaryVersion")]
		public virtual DateTime? DictionaryVersion
		{
			get { return m_DictionaryVersion; }
			set { SetOriginal(); m_DictionaryVersion = value; }
		}
		[Column("ProfileClass")]
		public virtual string ProfileClass
		{
			get { return m_ProfileClass; }
			set { SetOriginal(); m_ProfileClass = value; }
		}
		[Column("ProfileAssembly")]
		public virtual string ProfileAssembly
		{
			get { return m_ProfileAssembly; }
			set { SetOriginal(); m_ProfileAssembly = value; }
		}
		[Column("SecurityMode")]
		public virtual int SecurityMode
		{
			get { return m_SecurityMode; }
			set { SetOriginal(); m_SecurityMode = value; }
		}
		[Column("IconsPath")]
		public virtual string IconsPath
		{
			get { return m_IconsPath; }
			set { SetOriginal(); m_IconsPath = value; }
		}
		[Column("SessionLifeTime")]
		public virtual int SessionLifeTime
		{
			get { return m_SessionLifeTime; }
			set { SetOriginal(); m_SessionLifeTime = value; }
		}
		[Column("LoginActionClass")]
		public virtual string LoginActionClass
		{
			get { return m_LoginActionClass; }
			set { SetOriginal(); m_LoginActionClass = value; }
		}
		[Column("LoginActionAssembly")]
		public virtual string LoginActionAssembly
		{
			get { return m_LoginActionAssembly; }
			set { SetOriginal(); m_LoginActionAssembly = value; }
		}
		[Column("SessionIdleTimeout")]
		public virtual int SessionIdleTimeout
		{
			get { return m_SessionIdleTimeout; }
			set { SetOriginal(); m_SessionIdleTimeout = value; }
		}
		[Column("DBActionClass")]
		public virtual string DBActionClass
		{
			get { return m_DBActionClass; }
			set { SetOriginal(); m_DBActionClass = value; }
		}
		[Column("DBActionAssembly")]
		public virtual string DBActionAssembly
		{
			get { return m_DBActionAssembly; }
			set { SetOriginal(); m_DBActionAssembly = value; }
		}
		[Column("CryptoClass")]
		public virtual string CryptoClass
		{
			get { return m_CryptoClass; }
			set { SetOriginal(); m_CryptoClass = value; }
		}
		[Column("CryptoAssembly")]
		public virtual string CryptoAssembly
		{
			get { return m_CryptoAssembly; }
			set { SetOriginal(); m_CryptoAssembly = value; }
		}
		[Column("AllowChangePwd")]
		public virtual bool AllowChangePwd
		{
			get { return m_AllowChangePwd; }
			set { SetOriginal(); m_AllowChangePwd = value; }
		}
		[Column("PwdExpireDays")]
		public virtual int PwdExpireDays
		{
			get { return m_PwdExpireDays; }
			set { SetOriginal(); m_PwdExpireDays = value; }
		}
		[Column("PwdHistoryCount")]
		public virtual int PwdHistoryCount
		{
			get { return m_PwdHistoryCount; }
			set { SetOriginal(); m_PwdHistoryCount = value; }
		}
		[Column("LoginAttempts")]
		public virtual int LoginAttempts
		{
			get { return m_LoginAttempts; }
			set { SetOriginal(); m_LoginAttempts = value; }
		}
		[Column("ReportExecutionMode")]
		public virtual int ReportExecutionMode
		{
			get { return m_ReportExecutionMode; }
			set { SetOriginal(); m_ReportExecutionMode = value; }
		}
		[Column("ViewSmallMenuIcon")]
		public virtual bool ViewSmallMenuIcon
		{
			get { return m_ViewSmallMenuIcon; }
			set { SetOriginal(); m_ViewSmallMenuIcon = value; }
		}
		[Column("OverrideProcesses")]
		public virtual bool OverrideProcesses
		{
			get { return m_OverrideProcesses; }
			set { SetOriginal(); m_OverrideProcesses = value; }
		}
		[Column("PwdValidateExp")]
		public virtual string PwdValidateExp
		{
			get { return m_PwdValidateExp; }
			set { SetOriginal(); m_PwdValidateExp = value; }
		}
		[Column("PwdValidateDesc")]
		public virtual string PwdValidateDesc
		{
			get { return m_PwdValidateDesc; }
			set { SetOriginal(); m_PwdValidateDesc = value; }
		}
		[Column("MailServer")]
		public virtual string MailServer
		{
			get { return m_MailServer; }
			set { SetOriginal(); m_MailServer = value; }
		}
		[Column("MailServerPort")]
		public virtual int? MailServerPort
		{
			get { return m_MailServerPort; }
			set { SetOriginal(); m_MailServerPort = value; }
		}
		[Column("MailServerUser")]
		public virtual string MailServerUser
		{
			get { return m_MailServerUser; }
			set { SetOriginal(); m_MailServerUser = value; }
		}
		[Column("MailServerPassword")]
		public virtual string MailServerPassword
		{
			get { return m_MailServerPassword; }
			set { SetOriginal(); m_MailServerPassword = value; }
		}
		[Column("MailServerSSL")]
		public virtual bool MailServerSSL
		{
			get { return m_MailServerSSL; }
			set { SetOriginal(); m_MailServerSSL = value; }
		}
		[Column("AlertEmailFrom")]
		public virtual string AlertEmailFrom
		{
			get { return m_AlertEmailFrom; }
			set { SetOriginal(); m_AlertEmailFrom = value; }
		}
		/// <summary>
		/// UseFastData and FastDataPort are independent columns; setting one leaves the other
		/// unchanged.
		/// </summary>
		[Column("UseFastData")]
		public virtual bool UseFastData
		{
			get { return m_UseFastData; }
			set { SetOriginal(); m_UseFastData = value; }
		}
		[Column("FastDataPort")]
		public virtual int? FastDataPort
		{
			get { return m_FastDataPort; }
			set { SetOriginal(); m_FastDataPort = value; }
		}

		#endregion
		#region Métodos
		/// <summary>
		/// Clone copies the fields directly, bypassing the setters, so building the copy does not
		/// call SetOriginal.
		/// </summary>
		public override Application Clone()
		{
			Application copy = base.Clone();
			
			copy.m_IDAutentication = this.m_IDAutentication;
			copy.m_AssemblyPath = this.m_AssemblyPath;
			copy.m_ReportPath = this.m_ReportPath;
			copy.m_HostPort = this.m_HostPort;
			copy.m_HostChannel = this.m_HostChannel;
			copy.m_UseReportService = this.m_UseReportService;
			copy.m_DictionaryVersion = this.m_DictionaryVersion;
			copy.m_ProfileClass = this.m_ProfileClass;
			copy.m_ProfileAssembly = this.m_ProfileAssembly;
			copy.m_SecurityMode = this.m_SecurityMode;
			copy.m_IconsPath = this.m_IconsPath;
			copy.m_SessionLifeTime = this.m_SessionLifeTime;
			copy.m_LoginActionClass = this.m_LoginActionClass;
			copy.m_LoginActionAssembly = this.m_LoginActionAssembly;
			copy.m_SessionIdleTimeout = this.m_SessionIdleTimeout;
			copy.m_DBActionClass = this.m_DBActionClass;
			copy.m_DBActionAssembly = this.m_DBActionAssembly;
			copy.m_CryptoClass = this.m_CryptoClass;
			copy.m_CryptoAssembly = this.m_CryptoAssembly;
			copy.m_AllowChangePwd = this.m_AllowChangePwd;
			copy.m_PwdExpireDays = this.m_PwdExpireDays;
			copy.m_PwdHistoryCount = this.m_PwdHistoryCount;
			copy.m_LoginAttempts = this.m_LoginAttempts;
			copy.m_ReportExecutionMode = this.m_ReportExecutionMode;
			copy.m_ViewSmallMenuIcon = this.m_ViewSmallMenuIcon;
			copy.m_OverrideProcesses = this.m_OverrideProcesses;
			copy.m_PwdValidateExp = this.m_PwdValidateExp;
			copy.m_PwdValidateDesc = this.m_PwdValidateDesc;
			copy.m_MailServer = this.m_MailServer;
			copy.m_MailServerPort = this.m_MailServerPort;
			copy.m_MailServerUser = this.m_MailServerUser;
			copy.m_MailServerPassword = this.m_MailServerPassword;
			copy.m_MailServerSSL = this.m_MailServerSSL;
			copy.m_AlertEmailFrom = this.m_AlertEmailFrom;
			copy.m_UseFastData = this.m_UseFastData;
			copy.m_FastDataPort = this.m_FastDataPort;

			// The returned copy shares string references with this instance; because strings are
			// immutable, changing a property on one object replaces its reference and leaves the
			// other untouched.
			return copy;
		}
        #endregion
	} // class Application

} // namespace Cyrinex.Expertis.Engine.SystemDataObjects
