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
		All = 127
	}
	}
