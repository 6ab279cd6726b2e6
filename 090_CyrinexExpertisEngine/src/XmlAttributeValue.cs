/*
 * Holds one string that XmlSerializer writes and reads as an attribute named value, not as an
 * element.
 */
#region Usings

using System.Xml.Serialization;

#endregion

namespace Cyrinex.Expertis.Engine
{
	#region XmlAttributeValue
	#region XmlAttributeValue
	
	public class XmlAttributeValue
	{
		#region Attributes
		
		[XmlAttribute("value")]
		public string Value;
		
		#endregion
	}
	#endregion
	
	
	#endregion
	
}
