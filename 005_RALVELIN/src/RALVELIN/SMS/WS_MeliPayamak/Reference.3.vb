Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RALVELIN.SMS.WS_MeliPayamak
    
    ''' <summary>
    ''' Completed-event callback for the AddBranch asynchronous call. The sender is the object
    ''' raising the event, and e is the AddBranchCompletedEventArgs type from this namespace. Every
    ''' delegate below follows the same pattern: one handler type per service operation, so a
    ''' handler cannot be shared across operations with different argument types. The GeneratedCode
    ''' attribute marks this file as tool-written, so hand edits are replaced when the service
    ''' reference is regenerated.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub AddBranchCompletedEventHandler(ByVal sender As Object, ByVal e As AddBranchCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub AddBulk2CompletedEventHandler(ByVal sender As Object, ByVal e As AddBulk2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub AddBulkCompletedEventHandler(ByVal sender As Object, ByVal e As AddBulkCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub AddNewBulkCompletedEventHandler(ByVal sender As Object, ByVal e As AddNewBulkCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub AddNumberCompletedEventHandler(ByVal sender As Object, ByVal e As AddNumberCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetBranchsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBranchsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetBulkCompletedEventHandler(ByVal sender As Object, ByVal e As GetBulkCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetBulkCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetBulkCountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetBulkReceptionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBulkReceptionsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetBulkStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetBulkStatusCompletedEventArgs)
    
    ''' <summary>
    ''' This is a separate type from the GetMessagesReceptionsCompletedEventHandler in
    ''' WS_MeliPayamak_Recive. A handler written against one cannot be attached to the other's
    ''' event. If both namespaces are imported, the unqualified name is ambiguous and must be
    ''' written in full.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessagesReceptionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessagesReceptionsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMobileCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetMobileCountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSendBulkCompletedEventHandler(ByVal sender As Object, ByVal e As GetSendBulkCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetTodaySentCompletedEventHandler(ByVal sender As Object, ByVal e As GetTodaySentCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetTotalSentCompletedEventHandler(ByVal sender As Object, ByVal e As GetTotalSentCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RemoveBranchCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveBranchCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RemoveBulkCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveBulkCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendMultipleSMS2CompletedEventHandler(ByVal sender As Object, ByVal e As SendMultipleSMS2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendMultipleSMSCompletedEventHandler(ByVal sender As Object, ByVal e As SendMultipleSMSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub UpdateBulkDeliveryCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateBulkDeliveryCompletedEventArgs)
    
End Namespace

Namespace RALVELIN.SMS.WS_MeliPayamak_Recive
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub ChangeMessageIsReadCompletedEventHandler(ByVal sender As Object, ByVal e As ChangeMessageIsReadCompletedEventArgs)
    
    ''' <summary>
    ''' Same name as the GetInboxCountCompletedEventHandler in WS_MeliPayamak_Send, but a distinct
    ''' type with its own EventArgs. Qualify the name with its namespace whenever both namespaces
    ''' are imported in one file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetInboxCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxCountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetLatestReceiveMsgCompletedEventHandler(ByVal sender As Object, ByVal e As GetLatestReceiveMsgCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessageStrCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessageStrCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessagesAfterIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessagesAfterIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessagesAfterIDJsonCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessagesAfterIDJsonCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessagesByDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessagesByDateCompletedEventArgs)
    
    ''' <summary>
    ''' VB names are case-insensitive, so this name clashes with getMessagesCompletedEventHandler in
    ''' WS_MeliPayamak_Send. Importing both namespaces makes the unqualified name ambiguous.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessagesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessagesFilterByDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessagesFilterByDateCompletedEventArgs)
    
    ''' <summary>
    ''' Counterpart of the same-named handler in WS_MeliPayamak. The two are not interchangeable
    ''' even though their names match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessagesReceptionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessagesReceptionsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessagesWithChangeIsReadCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessagesWithChangeIsReadCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetOutBoxCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetOutBoxCountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetUsersMessagesByDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetUsersMessagesByDateCompletedEventArgs)
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0")>  _
    Public Enum MessageLocation
        
        ''' <summary>
        ''' First member, so its value is 0. It is also the value an unassigned MessageLocation
        ''' field or variable holds.
        ''' </summary>
        Received
        
        Sent
        
        Removed
        
        ''' <summary>
        ''' Values follow declaration order (Received 0, Sent 1, Removed 2, Deleted 3). Reordering
        ''' leaves the XML names unchanged but alters any stored or cast integer values.
        ''' </summary>
        Deleted
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RemoveMessages2CompletedEventHandler(ByVal sender As Object, ByVal e As RemoveMessages2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RemoveMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveMessagesCompletedEventArgs)
    
End Namespace

Namespace RALVELIN.SMS.WS_MeliPayamak_Send
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetCreditCompletedEventHandler(ByVal sender As Object, ByVal e As GetCreditCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetDeliveries2CompletedEventHandler(ByVal sender As Object, ByVal e As GetDeliveries2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetDeliveries3CompletedEventHandler(ByVal sender As Object, ByVal e As GetDeliveries3CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetDeliveriesCompletedEventHandler(ByVal sender As Object, ByVal e As GetDeliveriesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetDelivery2CompletedEventHandler(ByVal sender As Object, ByVal e As GetDelivery2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetDeliveryCompletedEventHandler(ByVal sender As Object, ByVal e As GetDeliveryCompletedEventArgs)
    
    ''' <summary>
    ''' Distinct from the GetInboxCountCompletedEventHandler in WS_MeliPayamak_Recive. Each
    ''' namespace's event only accepts its own type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetInboxCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxCountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMultiDelivery2CompletedEventHandler(ByVal sender As Object, ByVal e As GetMultiDelivery2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMultiDeliveryCompletedEventHandler(ByVal sender As Object, ByVal e As GetMultiDeliveryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSmsPriceCompletedEventHandler(ByVal sender As Object, ByVal e As GetSmsPriceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendByBaseNumber2CompletedEventHandler(ByVal sender As Object, ByVal e As SendByBaseNumber2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendByBaseNumber3CompletedEventHandler(ByVal sender As Object, ByVal e As SendByBaseNumber3CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendByBaseNumberCompletedEventHandler(ByVal sender As Object, ByVal e As SendByBaseNumberCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendSimpleSMS2CompletedEventHandler(ByVal sender As Object, ByVal e As SendSimpleSMS2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendSimpleSMSCompletedEventHandler(ByVal sender As Object, ByVal e As SendSimpleSMSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendSmsCompletedEventHandler(ByVal sender As Object, ByVal e As SendSmsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendWithDomainCompletedEventHandler(ByVal sender As Object, ByVal e As SendWithDomainCompletedEventArgs)
    
    ''' <summary>
    ''' Lower-case first letter, but VB treats it as the same name as
    ''' GetMessagesCompletedEventHandler in WS_MeliPayamak_Recive. Qualify it when both namespaces
    ''' are in scope.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub getMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As getMessagesCompletedEventArgs)
    
End Namespace
