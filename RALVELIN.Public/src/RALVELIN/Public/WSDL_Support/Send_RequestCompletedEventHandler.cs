using System.CodeDom.Compiler;

namespace RALVELIN.Public.WSDL_Support
{
	[GeneratedCode("System.Web.Services", "4.6.1055.0")]
	public delegate void Send_RequestCompletedEventHandler(object sender, Send_RequestCompletedEventArgs e);
}
