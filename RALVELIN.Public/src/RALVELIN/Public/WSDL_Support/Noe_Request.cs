using System;
using System.CodeDom.Compiler;
using System.Xml.Serialization;

namespace RALVELIN.Public.WSDL_Support
{
	[Serializable]
	[XmlType(Namespace = "http://tempuri.org/")]
	[GeneratedCode("System.Xml", "4.6.1064.2")]
	public enum Noe_Request
	{
		_Error,
		_Request,
		// The support form (RALVELIN.Tools frm_Contact) sends a request under this name.
		Request_Support = _Request
	}
}
