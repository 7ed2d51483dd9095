Option Strict On
Option Explicit On


Namespace TcSms
    
    ''' <summary>
    ''' WCF client contract of the SmartMessage service: every operation takes one XML string and
    ''' returns one. ConfigurationName must match the contract of an endpoint in the config.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="TcSms.ServiceSoap")>  _
    Public Interface ServiceSoap
        
        ''' <summary>
        ''' Takes a GETTOKENRequest and returns a GETTOKENResponse; the string goes in Body.data and
        ''' the answer comes back in Body.GETTOKENResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GETTOKEN", ReplyAction:="*")>  _
        Function GETTOKEN(ByVal request As Selviren.TcSms.GETTOKENRequest) As Selviren.TcSms.GETTOKENResponse
        
        ''' <summary>
        ''' The Action string must match the service's SOAPAction exactly, and ReplyAction "*"
        ''' accepts any action on the reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CANCELMESSAGE", ReplyAction:="*")>  _
        Function CANCELMESSAGE(ByVal request As Selviren.TcSms.CANCELMESSAGERequest) As Selviren.TcSms.CANCELMESSAGEResponse
        
        ''' <summary>
        ''' A SOAP fault from the service surfaces as a FaultException from this call, not as a
        ''' result string.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GETREPORT", ReplyAction:="*")>  _
        Function GETREPORT(ByVal request As Selviren.TcSms.GETREPORTRequest) As Selviren.TcSms.GETREPORTResponse
        
        ''' <summary>
        ''' Renaming this method changes nothing on the wire, because the Action and the message
        ''' element names are fixed by attributes.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SENDEML", ReplyAction:="*")>  _
        Function SENDEML(ByVal request As Selviren.TcSms.SENDEMLRequest) As Selviren.TcSms.SENDEMLResponse
        
        ''' <summary>
        ''' The request body element is SENDSMS and the response element is SENDSMSResponse, both in
        ''' the tempuri namespace.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SENDSMS", ReplyAction:="*")>  _
        Function SENDSMS(ByVal request As Selviren.TcSms.SENDSMSRequest) As Selviren.TcSms.SENDSMSResponse
        
        ''' <summary>
        ''' The call is synchronous: the calling thread waits until the reply arrives or the
        ''' binding's timeout passes.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SENDMMS", ReplyAction:="*")>  _
        Function SENDMMS(ByVal request As Selviren.TcSms.SENDMMSRequest) As Selviren.TcSms.SENDMMSResponse
        
        ''' <summary>
        ''' Uses the SENDTCKNSMSRequest and SENDTCKNSMSResponse message contracts, whose single
        ''' string members are data and SENDTCKNSMSResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SENDTCKNSMS", ReplyAction:="*")>  _
        Function SENDTCKNSMS(ByVal request As Selviren.TcSms.SENDTCKNSMSRequest) As Selviren.TcSms.SENDTCKNSMSResponse
        
        ''' <summary>
        ''' SENDPN has its own Action, so the service tells it apart from the other send operations
        ''' by that header alone.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SENDPN", ReplyAction:="*")>  _
        Function SENDPN(ByVal request As Selviren.TcSms.SENDPNRequest) As Selviren.TcSms.SENDPNResponse
        
        ''' <summary>
        ''' Has the same one-string shape as SENDSMS; only the Action and the element names differ.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SENDVIPSMS", ReplyAction:="*")>  _
        Function SENDVIPSMS(ByVal request As Selviren.TcSms.SENDVIPSMSRequest) As Selviren.TcSms.SENDVIPSMSResponse
        
        ''' <summary>
        ''' Callers build a RESENDMESSAGERequest whose Body is a RESENDMESSAGERequestBody holding
        ''' the string.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RESENDMESSAGE", ReplyAction:="*")>  _
        Function RESENDMESSAGE(ByVal request As Selviren.TcSms.RESENDMESSAGERequest) As Selviren.TcSms.RESENDMESSAGEResponse
        
        ''' <summary>
        ''' CREATEBLACKLIST, GETBLACKLIST and REMOVEBLACKLIST each send their own Action and their
        ''' own body element name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CREATEBLACKLIST", ReplyAction:="*")>  _
        Function CREATEBLACKLIST(ByVal request As Selviren.TcSms.CREATEBLACKLISTRequest) As Selviren.TcSms.CREATEBLACKLISTResponse
        
        ''' <summary>
        ''' The reply text is read from Body.GETBLACKLISTResult; it is Nothing when the reply omits
        ''' that element.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GETBLACKLIST", ReplyAction:="*")>  _
        Function GETBLACKLIST(ByVal request As Selviren.TcSms.GETBLACKLISTRequest) As Selviren.TcSms.GETBLACKLISTResponse
        
        ''' <summary>
        ''' The signature accepts only REMOVEBLACKLISTRequest and returns only
        ''' REMOVEBLACKLISTResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/REMOVEBLACKLIST", ReplyAction:="*")>  _
        Function REMOVEBLACKLIST(ByVal request As Selviren.TcSms.REMOVEBLACKLISTRequest) As Selviren.TcSms.REMOVEBLACKLISTResponse
        
        ''' <summary>
        ''' The request string is escaped when it is serialized, so markup inside it reaches the
        ''' service as text within the CREATEMEMBER element.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CREATEMEMBER", ReplyAction:="*")>  _
        Function CREATEMEMBER(ByVal request As Selviren.TcSms.CREATEMEMBERRequest) As Selviren.TcSms.CREATEMEMBERResponse
        
        ''' <summary>
        ''' Because ReplyAction is "*", the GETMEMBERFIELDS reply is taken from the same
        ''' request-reply exchange, whatever action it carries.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GETMEMBERFIELDS", ReplyAction:="*")>  _
        Function GETMEMBERFIELDS(ByVal request As Selviren.TcSms.GETMEMBERFIELDSRequest) As Selviren.TcSms.GETMEMBERFIELDSResponse
        
        ''' <summary>
        ''' UPDATEMEMBER sends UPDATEMEMBERRequestBody.data and returns
        ''' UPDATEMEMBERResponseBody.UPDATEMEMBERResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UPDATEMEMBER", ReplyAction:="*")>  _
        Function UPDATEMEMBER(ByVal request As Selviren.TcSms.UPDATEMEMBERRequest) As Selviren.TcSms.UPDATEMEMBERResponse
        
        ''' <summary>
        ''' Follows the same contract pattern as the member operations, with its own CREATECAMPAIGN
        ''' action and element names.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CREATECAMPAIGN", ReplyAction:="*")>  _
        Function CREATECAMPAIGN(ByVal request As Selviren.TcSms.CREATECAMPAIGNRequest) As Selviren.TcSms.CREATECAMPAIGNResponse
        
        ''' <summary>
        ''' The returned GETCAMPAIGNResponse wraps its body, so callers go through Body to reach
        ''' GETCAMPAIGNResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GETCAMPAIGN", ReplyAction:="*")>  _
        Function GETCAMPAIGN(ByVal request As Selviren.TcSms.GETCAMPAIGNRequest) As Selviren.TcSms.GETCAMPAIGNResponse
        
        ''' <summary>
        ''' Each Action in this interface is the tempuri namespace followed by the method name, here
        ''' UPDATECAMPAIGNSTATUS.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UPDATECAMPAIGNSTATUS", ReplyAction:="*")>  _
        Function UPDATECAMPAIGNSTATUS(ByVal request As Selviren.TcSms.UPDATECAMPAIGNSTATUSRequest) As Selviren.TcSms.UPDATECAMPAIGNSTATUSResponse
        
        ''' <summary>
        ''' The reply element is GETUNSUBSCRIBEHISTORYResponse, and its result field inside is
        ''' GETUNSUBSCRIBEHISTORYResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GETUNSUBSCRIBEHISTORY", ReplyAction:="*")>  _
        Function GETUNSUBSCRIBEHISTORY(ByVal request As Selviren.TcSms.GETUNSUBSCRIBEHISTORYRequest) As Selviren.TcSms.GETUNSUBSCRIBEHISTORYResponse
        
        ''' <summary>
        ''' Uses the GETMSGHISTORY message pair; this short spelling is the name used in the Action
        ''' and in both element names.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GETMSGHISTORY", ReplyAction:="*")>  _
        Function GETMSGHISTORY(ByVal request As Selviren.TcSms.GETMSGHISTORYRequest) As Selviren.TcSms.GETMSGHISTORYResponse
        
        ''' <summary>
        ''' The Action and the request element name both come from attributes, so they stay in step
        ''' only if both are edited together.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GETLINKCLICKHISTORY", ReplyAction:="*")>  _
        Function GETLINKCLICKHISTORY(ByVal request As Selviren.TcSms.GETLINKCLICKHISTORYRequest) As Selviren.TcSms.GETLINKCLICKHISTORYResponse
        
        ''' <summary>
        ''' RECEIVESMS is a request-reply call like the others: the client sends a request and waits
        ''' for RECEIVESMSResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RECEIVESMS", ReplyAction:="*")>  _
        Function RECEIVESMS(ByVal request As Selviren.TcSms.RECEIVESMSRequest) As Selviren.TcSms.RECEIVESMSResponse
        
        ''' <summary>
        ''' Returns a GETACCOUNTINFOResponse, whose GETACCOUNTINFOResult is Nothing if the service
        ''' sends no result element.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GETACCOUNTINFO", ReplyAction:="*")>  _
        Function GETACCOUNTINFO(ByVal request As Selviren.TcSms.GETACCOUNTINFORequest) As Selviren.TcSms.GETACCOUNTINFOResponse
        
        ''' <summary>
        ''' SEARCHCAMPAIGN has the same one-request, one-response shape; nothing here pages or
        ''' splits the answer.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SEARCHCAMPAIGN", ReplyAction:="*")>  _
        Function SEARCHCAMPAIGN(ByVal request As Selviren.TcSms.SEARCHCAMPAIGNRequest) As Selviren.TcSms.SEARCHCAMPAIGNResponse
        
        ''' <summary>
        ''' A fault raised by the service for GETMESSAGEJOBSTATISTICS comes back as an exception,
        ''' not inside the result string.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GETMESSAGEJOBSTATISTICS", ReplyAction:="*")>  _
        Function GETMESSAGEJOBSTATISTICS(ByVal request As Selviren.TcSms.GETMESSAGEJOBSTATISTICSRequest) As Selviren.TcSms.GETMESSAGEJOBSTATISTICSResponse
        
        ''' <summary>
        ''' BULKMEMBERTRANSFER sends its whole input as one escaped string, so everything travels in
        ''' a single message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/BULKMEMBERTRANSFER", ReplyAction:="*")>  _
        Function BULKMEMBERTRANSFER(ByVal request As Selviren.TcSms.BULKMEMBERTRANSFERRequest) As Selviren.TcSms.BULKMEMBERTRANSFERResponse
        
        ''' <summary>
        ''' INSTANTSMS, INSTANTTCKN and INSTANTMMS are three separate operations, with three Actions
        ''' and three message pairs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/INSTANTSMS", ReplyAction:="*")>  _
        Function INSTANTSMS(ByVal request As Selviren.TcSms.INSTANTSMSRequest) As Selviren.TcSms.INSTANTSMSResponse
        
        ''' <summary>
        ''' Uses INSTANTTCKNRequest and INSTANTTCKNResponse; the element names match the operation
        ''' name exactly, in upper case.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/INSTANTTCKN", ReplyAction:="*")>  _
        Function INSTANTTCKN(ByVal request As Selviren.TcSms.INSTANTTCKNRequest) As Selviren.TcSms.INSTANTTCKNResponse
        
        ''' <summary>
        ''' Mirrors SENDMMS, but with a different Action and different element names.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/INSTANTMMS", ReplyAction:="*")>  _
        Function INSTANTMMS(ByVal request As Selviren.TcSms.INSTANTMMSRequest) As Selviren.TcSms.INSTANTMMSResponse
        
        ''' <summary>
        ''' COMPLETECAMPAIGN blocks until the reply arrives, and the result string comes back in
        ''' COMPLETECAMPAIGNResponse.Body.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/COMPLETECAMPAIGN", ReplyAction:="*")>  _
        Function COMPLETECAMPAIGN(ByVal request As Selviren.TcSms.COMPLETECAMPAIGNRequest) As Selviren.TcSms.COMPLETECAMPAIGNResponse
        
        ''' <summary>
        ''' The Action, the request element and the response element all spell
        ''' GETENTERPRISESCHEDULEJOB the same way.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GETENTERPRISESCHEDULEJOB", ReplyAction:="*")>  _
        Function GETENTERPRISESCHEDULEJOB(ByVal request As Selviren.TcSms.GETENTERPRISESCHEDULEJOBRequest) As Selviren.TcSms.GETENTERPRISESCHEDULEJOBResponse
        
        ''' <summary>
        ''' CREATEMEMBERGROUP has its own message pair rather than reusing the one from
        ''' CREATEMEMBER.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CREATEMEMBERGROUP", ReplyAction:="*")>  _
        Function CREATEMEMBERGROUP(ByVal request As Selviren.TcSms.CREATEMEMBERGROUPRequest) As Selviren.TcSms.CREATEMEMBERGROUPResponse
        
        ''' <summary>
        ''' SENDMESSAGE is distinct from SENDSMS, SENDMMS and SENDEML, and each is dispatched by its
        ''' own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SENDMESSAGE", ReplyAction:="*")>  _
        Function SENDMESSAGE(ByVal request As Selviren.TcSms.SENDMESSAGERequest) As Selviren.TcSms.SENDMESSAGEResponse
        
        ''' <summary>
        ''' Sends a GETTEMPLATELISTRequestBody and reads its answer back as one string.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GETTEMPLATELIST", ReplyAction:="*")>  _
        Function GETTEMPLATELIST(ByVal request As Selviren.TcSms.GETTEMPLATELISTRequest) As Selviren.TcSms.GETTEMPLATELISTResponse
        
        ''' <summary>
        ''' Adding an operation needs a method here plus its Request, RequestBody, Response and
        ''' ResponseBody classes in the messages file.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GETPREFERENCECATEGORY", ReplyAction:="*")>  _
        Function GETPREFERENCECATEGORY(ByVal request As Selviren.TcSms.GETPREFERENCECATEGORYRequest) As Selviren.TcSms.GETPREFERENCECATEGORYResponse
    End Interface
    
End Namespace
