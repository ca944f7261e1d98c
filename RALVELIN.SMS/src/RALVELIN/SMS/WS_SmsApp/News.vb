Namespace RALVELIN.SMS.WS_SmsApp

    ''' <summary>
    ''' One item of v2.GetNewsList, the data type the generated client names and no piece of it holds.
    ''' Nothing in the program reads a news item, so it carries no fields of its own here.
    ''' </summary>
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>
    Partial Public Class News
    End Class

End Namespace
