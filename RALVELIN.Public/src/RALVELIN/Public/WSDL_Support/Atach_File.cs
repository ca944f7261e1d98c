using System;
using System.Xml.Serialization;

namespace RALVELIN.Public.WSDL_Support
{
	/// <summary>A file sent with a support request: its name and its (zipped) bytes.</summary>
	[Serializable]
	[XmlType(Namespace = "http://tempuri.org/")]
	public class Atach_File
	{
		public string File_Name { get; set; }
		public byte[] FileByte { get; set; }
	}
}
