using System.Configuration;
using System.Web.Services;
using System.Web.Services.Protocols;

namespace RALVELIN.Public.WSDL_Support
{
	/// <summary>
	/// Client of the support web service (SOAP, namespace http://tempuri.org/). Its address comes from
	/// the WSDL_Support setting (app.config appSettings), by default this machine.
	/// </summary>
	[WebServiceBinding(Name = "SupportSoap", Namespace = "http://tempuri.org/")]
	public class Support : SoapHttpClientProtocol
	{
		public event Send_RequestCompletedEventHandler Send_RequestCompleted;

		public Support()
		{
			Url = ConfigurationManager.AppSettings["WSDL_Support"] ?? "http://127.0.0.1/Support.asmx";
		}

		[SoapDocumentMethod("http://tempuri.org/Send_Request", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/")]
		public string Send_Request(Noe_Request Noe, string Name, long Code_Customer, string Matn, Atach_File[] Files, out long Code)
		{
			object[] results = Invoke("Send_Request", new object[] { Noe, Name, Code_Customer, Matn, Files });
			Code = (long)results[1];
			return (string)results[0];
		}

		public void Send_RequestAsync(Noe_Request Noe, string Name, long Code_Customer, string Matn, Atach_File[] Files)
		{
			InvokeAsync("Send_Request", new object[] { Noe, Name, Code_Customer, Matn, Files }, arg =>
			{
				var a = (InvokeCompletedEventArgs)arg;
				Send_RequestCompleted?.Invoke(this, new Send_RequestCompletedEventArgs(a.Results, a.Error, a.Cancelled, a.UserState));
			}, null);
		}
	}
}
