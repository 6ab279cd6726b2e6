/*
 * Numbers four file kinds, from Assembly to Other, 0 to 3.
 */
#region Usings

using System.Xml.Serialization;
using System.Security.Cryptography;

#endregion

namespace Cyrinex.Expertis.Engine
{
	public enum ExpertisFileType
	{
		Assembly = 0,
		Image = 1,
		Report = 2,
		Other = 3
	}
}
