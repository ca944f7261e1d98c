using System;
using System.ComponentModel;

namespace RALVELIN.Public.WSDL_Support
{
	/// <summary>Result of Support.Send_RequestAsync: the reply text and the request code the service gave.</summary>
	public class Send_RequestCompletedEventArgs : AsyncCompletedEventArgs
	{
		private readonly object[] results;

		internal Send_RequestCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState)
			: base(exception, cancelled, userState)
		{
			this.results = results;
		}

		public string Result { get { RaiseExceptionIfNecessary(); return (string)results[0]; } }

		public long Code { get { RaiseExceptionIfNecessary(); return (long)results[1]; } }
	}
}
