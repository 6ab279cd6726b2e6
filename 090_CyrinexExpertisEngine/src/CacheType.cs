using System;

namespace Cyrinex.Expertis.Engine
{
	//Definición de los tipos de caché soportados por el motor
	[Flags(), Serializable()]
	public enum CacheType
	{
		/// <summary>
		/// Each member is a single bit. All = 127 is the sum of the seven bits, so adding a member
		/// requires updating All.
		/// </summary>
		None = 0,
		Application = 1,
		Entities = 2,
		DataBases = 4,
		ApplicationTables = 8,
		Alerts = 16,
		Processes = 32,
		BusinessRules = 64,
		All = 127,
		// Other names the callers give the same caches: the host's application service, the
		// DAL's entity, database and table-structure caches (SystemInformation, AgentInformation
		// and Users are the flags on which the host hands the reset to the DAL), the alerts, the
		// processes and the business helpers.
		Applications = Application, ApplicationService = Application,
		ApplicationEntity = Entities, SystemInformation = Entities,
		SystemDatabase = DataBases, AgentInformation = DataBases,
		DBStructure = ApplicationTables, Users = ApplicationTables,
		Alert = Alerts,
		FlowControlTypes = Processes, Agents = Processes,
		BusinessHelper = BusinessRules
	}
	}
