' Declares a SOAP web service client class, derived from SoapHttpClientProtocol, that exposes one
' Completed event per service operation. Because the class is Partial, these members join any
' other AlmasSms declarations in this namespace to form a single type. Each event has its own
' delegate type, so callers subscribe separately to the completion of each operation.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RALVELIN.SMS.WS_Negin

    Partial Public Class AlmasSms
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each event names an explicit delegate type, so a handler's signature must match that
        ''' delegate rather than a generic sender and EventArgs pair.
        ''' </summary>
        Public Event SendSmsToPortCompleted As SendSmsToPortCompletedEventHandler

        Public Event SendSms4Completed As SendSms4CompletedEventHandler

        Public Event SendSmsByDelayCompleted As SendSmsByDelayCompletedEventHandler

        Public Event SendToGroupCompleted As SendToGroupCompletedEventHandler

        Public Event GetSendInfoCompleted As GetSendInfoCompletedEventHandler

        Public Event GetMessageIdsCompleted As GetMessageIdsCompletedEventHandler

        Public Event SendByStatusCompleted As SendByStatusCompletedEventHandler

        Public Event GetMessageStatusCompleted As GetMessageStatusCompletedEventHandler

        Public Event GetRealMessageStatusesCompleted As GetRealMessageStatusesCompletedEventHandler

        ''' <summary>
        ''' SendSmsT, SendSms2T and SendSms3T each have their own event, so a handler attached to
        ''' one is not invoked when another one completes.
        ''' </summary>
        Public Event SendSmsTCompleted As SendSmsTCompletedEventHandler

        Public Event SendSms2TCompleted As SendSms2TCompletedEventHandler

        Public Event SendSms3TCompleted As SendSms3TCompletedEventHandler

        Public Event GetMessageStatusTCompleted As GetMessageStatusTCompletedEventHandler

        Public Event GetRealMessageStatusesTCompleted As GetRealMessageStatusesTCompletedEventHandler

        Public Event GetCreditCompleted As GetCreditCompletedEventHandler

        Public Event GetCreditInfoCompleted As GetCreditInfoCompletedEventHandler

        Public Event GetReceivedSmsCompleted As GetReceivedSmsCompletedEventHandler

        Public Event GetReceivedSms2Completed As GetReceivedSms2CompletedEventHandler

        Public Event GetReceivedSms3Completed As GetReceivedSms3CompletedEventHandler

        Public Event GetBankTransactionsCompleted As GetBankTransactionsCompletedEventHandler

        Public Event GetInfoCompleted As GetInfoCompletedEventHandler

        Public Event GetInfo2Completed As GetInfo2CompletedEventHandler

        Public Event ChangePasswordCompleted As ChangePasswordCompletedEventHandler

        Public Event GetSmsCostCompleted As GetSmsCostCompletedEventHandler

        ''' <summary>
        ''' In Visual Basic, RaiseEvent on an event with no attached handlers does nothing, so
        ''' leaving GetTariffCompleted unsubscribed is harmless.
        ''' </summary>
        Public Event GetTariffCompleted As GetTariffCompletedEventHandler

    End Class

End Namespace
