/*
 * Presents a Machine record to the UI: settable properties write through to the record and notify,
 * and each stored code with a display form also refreshes that display. Integer codes for
 * authentication, report service use and report execution mode are turned into translated text
 * through EnumerateHelper, while enterprise and user names are looked up in ModelRepository on
 * each read. InitialiseNewData assigns a new machine id, and a machine is valid once its
 * description is non-empty.
 */
using System;
using System.Linq.Expressions;

using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;
using Cyrinex.Expertis.Engine;
using EnumerateItem = Manager.UIModels.EnumUIModel;

namespace Manager.UIModels
{
	public class MachineUIModel : UIModelBase<Machine>
	{
		#region Constructors

		public MachineUIModel(Machine data)
			: base(data)
		{
		}

		public MachineUIModel()
			: base()
		{
		}

		#endregion

		#region Properties


		public Guid EnterpriseID
		{
			get
			{
				return Data.IDEmpresa;
			}
			set
			{
				if (Data.IDEmpresa == value)
					return;

				this.Data.IDEmpresa = value;
				this.NotifyDataChanged(() => EnterpriseID);
				this.OnPropertyChanged(() => EnterpriseDisplay);
			}
		}

		public int AuthenticationMode
		{
			get
			{
				return Data.IDAutentication;
			}
			set
			{
				if (Data.IDAutentication == value)
					return;

				this.Data.IDAutentication = value;
				this.NotifyDataChanged(() => AuthenticationMode);
				// The mode is kept as an int; AuthenticationModeDisplay turns it into translated
				// text, so it is refreshed here.
				this.OnPropertyChanged(() => AuthenticationModeDisplay);
			}
		}

		public Guid? UserID
		{
			get
			{
				return Data.IDUsuario;
			}
			set
			{
				if (Data.IDUsuario == value)
					return;

				this.Data.IDUsuario = value;
				this.NotifyDataChanged(() => UserID);
				this.OnPropertyChanged(() => UserDisplay);
			}
		}

		public int UseReportService
		{
			get
			{
				return Data.UseReportService;
			}
			set
			{
				if (Data.UseReportService == value)
					return;

				this.Data.UseReportService = value;
				this.NotifyDataChanged(() => UseReportService);
				this.OnPropertyChanged(() => UseReportServiceDisplay);
			}
		}

		public int ReportExecutionMode
		{
			get
			{
				return Data.ReportExecutionMode;
			}
			set
			{
				if (Data.ReportExecutionMode == value)
					return;

				this.Data.ReportExecutionMode = value;
				this.NotifyDataChanged(() => ReportExecutionMode);
				this.OnPropertyChanged(() => ReportExecutionModeDisplay);
			}
		}

		public string MachineDescription
		{
			get
			{
				return this.Data.DescMaquina;
			}
			set
			{
				if (Data.DescMaquina == value)
					return;

				this.Data.DescMaquina = value;
				this.NotifyDataChanged(() => MachineDescription);
			}
		}

		public string AuthenticationModeDisplay
		{
			get
			{
				// The stored int is passed to GetEnum with the AuthenticationMode enum type, and
				// the TranslatedName of the returned item is shown.
				EnumerateItem translation = EnumerateHelper.GetEnum<AuthenticationMode>(Data.IDAutentication);
				return translation.TranslatedName;
			}
		}

		public string UserDisplay
		{
			get
			{
				// Three cases: no user id gives null, an id equal to Nothing.Value gives an empty
				// string, and any other id is looked up in the repository to show its CUsuario.
				if (!UserID.HasValue)
					return null;
				else if (UserID.Equals(Nothing.Value))
					return string.Empty;
				else
				{
					User user = ModelRepository.GetModel<User>(delegate(User u)
					{
						return u.IDUsuario.Equals(Data.IDUsuario);
					});

					return user.CUsuario;
				}
			}
		}

		public string EnterpriseDisplay
		{
			get
			{
				Enterprise empresa = ModelRepository.GetModel<Enterprise>(delegate(Enterprise e)
				{
					return e.IDEmpresa.Equals(Data.IDEmpresa);
				});

				// An enterprise id with no matching record shows as null.
				return empresa == null ? null : empresa.DescEmpresa;
			}
		}

		public int SessionIdleTimeout
		{
			get
			{
				return Data.SessionIdleTimeout;
			}
			set
			{
				if (Data.SessionIdleTimeout == value)
					return;

				this.Data.SessionIdleTimeout = value;
				// SessionIdleTimeout has no derived display, so only the data change is raised.
				this.NotifyDataChanged(() => SessionIdleTimeout);
			}
		}

		public string UseReportServiceDisplay
		{
			get
			{
				EnumerateItem translation = EnumerateHelper.GetEnum<UseReportServiceValue>(Data.UseReportService);
				return translation.TranslatedName;
			}
		}

		public string ReportExecutionModeDisplay
		{
			get
			{
				// Same translation path as the other codes, with ReportExecutionMode as the enum
				// type.
				EnumerateItem translation = EnumerateHelper.GetEnum<ReportExecutionMode>(Data.ReportExecutionMode);
				return translation.TranslatedName;
			}
		}

		public bool UseFastData
		{
			get
			{
				return Data.UseFastData;
			}
			set
			{
				if (Data.UseFastData == value)
					return;

				this.Data.UseFastData = value;
				this.NotifyDataChanged(() => UseFastData);
			}
		}

		#endregion

		#region Overrides

		public override string Name
		{
			get { return this.Data == null ? null : Data.DescMaquina; }
		}

		public override void InitialiseNewData()
		{
			base.InitialiseNewData();
			// IDMaquina has no property on this model, so a new machine gets its id only through
			// this call.
			this.Data.IDMaquina = Guid.NewGuid();
		}

		#endregion

		#region IValidatable Members

		public override bool IsValid
		{
			// Only the description is required; the other fields are not checked.
			get { return !string.IsNullOrEmpty(this.MachineDescription); }
		}


		#endregion
	}
}
