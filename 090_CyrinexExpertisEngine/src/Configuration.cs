using System.Xml.Serialization;

namespace Cyrinex.Expertis.Engine
{
	/// <summary>
	/// Configuration class
	/// </summary>
	[XmlRoot(ElementName = "configuration")]
	public class Configuration
	{
		/// <summary>Connectionstring</summary>
		public XmlAttributeValue ConnectionString = new XmlAttributeValue();
		/// <summary>Database provider class</summary>
		public XmlAttributeValue DBProviderClass = new XmlAttributeValue();
		/// <summary>Database provider assembly</summary>
		public XmlAttributeValue DBProviderAssembly = new XmlAttributeValue();
		/// <summary>Crypto class</summary>
		public XmlAttributeValue CryptoClass = new XmlAttributeValue();
		/// <summary>Crypto class assembly</summary>
		public XmlAttributeValue CryptoAssembly = new XmlAttributeValue();
	}
}
