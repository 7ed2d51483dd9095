' Wraps a SOAP service contract in a WCF client. Each service operation appears twice: once as a
' message-contract member that forwards a typed request object to the channel that ClientBase
' manages, and once as a function that takes one string and returns one string. A string call
' wraps its argument in a new request and body, calls the typed member through the ServiceSoap
' interface, and returns the single result string from the response body. The only state shared
' between calls is the inherited channel, which is created and opened on first use and must be
' replaced once it faults. No call validates, retries or catches errors, so service faults and
' transport exceptions reach the caller unchanged.
Option Strict On
Option Explicit On
Imports System.ServiceModel

Namespace TcSms

    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members, and GeneratedCode marks the
    ''' class as produced by System.ServiceModel tooling. Inheriting ClientBase(Of ServiceSoap)
    ''' supplies the Channel, the endpoint handling and Open, Close and Abort. Implementing
    ''' ServiceSoap is what lets every string wrapper reach its typed member through an interface
    ''' cast.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
    Public Class ServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of Selviren.TcSms.ServiceSoap)
        Implements Selviren.TcSms.ServiceSoap

        ''' <summary>
        ''' Reads the binding and address from the one client endpoint configured for the
        ''' ServiceSoap contract in the application configuration. ClientBase throws
        ''' InvalidOperationException when no such endpoint exists, or when more than one does.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Picks a client endpoint element by its name attribute, for configurations that hold
        ''' several endpoints for this contract. A name that matches none throws
        ''' InvalidOperationException.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub

        ''' <summary>
        ''' Keeps the binding and behaviors of the named endpoint but replaces its address with
        ''' remoteAddress, which must be an absolute URI string. For example, this lets a test
        ''' client point at another host without editing the configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Same as the string form, except that an EndpointAddress can also carry an identity and
        ''' address headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Builds the client from code alone, with no configuration file, so the caller sets
        ''' binding details such as timeouts and message sizes directly.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' This is an explicit ServiceSoap implementation: the Implements clause, not the method
        ''' name, binds it to GETTOKEN, and the attribute hides it from member lists although it
        ''' stays public. It passes the caller's request to the inherited Channel, which is created
        ''' and opened on first access. As a result, the first call of any operation on a new client
        ''' also pays the cost of opening it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_GETTOKEN(ByVal request As Selviren.TcSms.GETTOKENRequest) As Selviren.TcSms.GETTOKENResponse Implements Selviren.TcSms.ServiceSoap.GETTOKEN
            Return MyBase.Channel.GETTOKEN(request)
        End Function

        ''' <summary>
        ''' Takes and returns plain strings. For example, GETTOKEN("abc") builds a GETTOKENRequest
        ''' whose Body.data is "abc", sends it through the member above, and returns whatever string
        ''' the service placed in Body.GETTOKENResult. The argument is sent exactly as given:
        ''' nothing here checks it, and Nothing is passed straight on.
        ''' </summary>
        Public Function GETTOKEN(ByVal data As String) As String
            ' A fresh request is made on every call, so repeated or concurrent calls share no
            ' request state; only the channel is shared.
            Dim inValue As Selviren.TcSms.GETTOKENRequest = New Selviren.TcSms.GETTOKENRequest()
            ' The body must exist before data is written to it, so these two lines cannot be
            ' swapped.
            inValue.Body = New Selviren.TcSms.GETTOKENRequestBody()
            inValue.Body.data = data
            ' The cast is needed because the typed member can only be reached under its interface
            ' name. A plain Me.GETTOKEN(inValue) would bind to this String overload instead and
            ' fail to compile, since a request object does not convert to String.
            Dim retVal As Selviren.TcSms.GETTOKENResponse = CType(Me, Selviren.TcSms.ServiceSoap).GETTOKEN(inValue)
            ' A response whose Body is Nothing makes this line throw NullReferenceException. A
            ' service fault never reaches this line, because the channel raises it as an exception
            ' from the call above.
            Return retVal.Body.GETTOKENResult
        End Function

        ''' <summary>
        ''' The call is synchronous: the thread waits until the reply arrives or the binding's send
        ''' timeout ends the call with TimeoutException.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_CANCELMESSAGE(ByVal request As Selviren.TcSms.CANCELMESSAGERequest) As Selviren.TcSms.CANCELMESSAGEResponse Implements Selviren.TcSms.ServiceSoap.CANCELMESSAGE
            Return MyBase.Channel.CANCELMESSAGE(request)
        End Function

        ''' <summary>
        ''' Service faults arrive as FaultException and transport failures as
        ''' CommunicationException. Neither is caught here, so the caller is responsible for
        ''' handling both.
        ''' </summary>
        Public Function CANCELMESSAGE(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.CANCELMESSAGERequest = New Selviren.TcSms.CANCELMESSAGERequest()
            inValue.Body = New Selviren.TcSms.CANCELMESSAGERequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.CANCELMESSAGEResponse = CType(Me, Selviren.TcSms.ServiceSoap).CANCELMESSAGE(inValue)
            Return retVal.Body.CANCELMESSAGEResult
        End Function

        ''' <summary>
        ''' Calling this typed member directly lets a caller build or reuse a whole GETREPORTRequest
        ''' instead of passing a bare string.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_GETREPORT(ByVal request As Selviren.TcSms.GETREPORTRequest) As Selviren.TcSms.GETREPORTResponse Implements Selviren.TcSms.ServiceSoap.GETREPORT
            Return MyBase.Channel.GETREPORT(request)
        End Function

        ''' <summary>
        ''' The result comes back as one unparsed string, and any parsing is left to the caller.
        ''' </summary>
        Public Function GETREPORT(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.GETREPORTRequest = New Selviren.TcSms.GETREPORTRequest()
            inValue.Body = New Selviren.TcSms.GETREPORTRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.GETREPORTResponse = CType(Me, Selviren.TcSms.ServiceSoap).GETREPORT(inValue)
            Return retVal.Body.GETREPORTResult
        End Function

        ''' <summary>
        ''' After a transport failure the client is Faulted. From then on, this member and every
        ''' other one throws CommunicationObjectFaultedException until the caller aborts the client
        ''' and creates a new one.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_SENDEML(ByVal request As Selviren.TcSms.SENDEMLRequest) As Selviren.TcSms.SENDEMLResponse Implements Selviren.TcSms.ServiceSoap.SENDEML
            Return MyBase.Channel.SENDEML(request)
        End Function

        ''' <summary>
        ''' Depends on the message classes exposing data and SENDEMLResult, so renaming either of
        ''' those members means editing this wrapper as well.
        ''' </summary>
        Public Function SENDEML(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.SENDEMLRequest = New Selviren.TcSms.SENDEMLRequest()
            inValue.Body = New Selviren.TcSms.SENDEMLRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.SENDEMLResponse = CType(Me, Selviren.TcSms.ServiceSoap).SENDEML(inValue)
            Return retVal.Body.SENDEMLResult
        End Function

        ''' <summary>
        ''' The request object is passed to the channel unchanged; turning it into a SOAP message is
        ''' left entirely to WCF serialization.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_SENDSMS(ByVal request As Selviren.TcSms.SENDSMSRequest) As Selviren.TcSms.SENDSMSResponse Implements Selviren.TcSms.ServiceSoap.SENDSMS
            Return MyBase.Channel.SENDSMS(request)
        End Function

        ''' <summary>
        ''' Follows the same wrap, call and unwrap steps as GETTOKEN, with only the types changed.
        ''' Any change to those steps therefore belongs in every wrapper.
        ''' </summary>
        Public Function SENDSMS(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.SENDSMSRequest = New Selviren.TcSms.SENDSMSRequest()
            inValue.Body = New Selviren.TcSms.SENDSMSRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.SENDSMSResponse = CType(Me, Selviren.TcSms.ServiceSoap).SENDSMS(inValue)
            Return retVal.Body.SENDSMSResult
        End Function

        ''' <summary>
        ''' ClientBase is IDisposable, and its Dispose closes the channel. On a faulted channel that
        ''' close throws, so a Using block around a failed call can hide the first exception unless
        ''' the client is aborted first.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_SENDMMS(ByVal request As Selviren.TcSms.SENDMMSRequest) As Selviren.TcSms.SENDMMSResponse Implements Selviren.TcSms.ServiceSoap.SENDMMS
            Return MyBase.Channel.SENDMMS(request)
        End Function

        ''' <summary>
        ''' This class offers no asynchronous form, so calling this from a UI thread blocks that
        ''' thread for the whole round trip.
        ''' </summary>
        Public Function SENDMMS(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.SENDMMSRequest = New Selviren.TcSms.SENDMMSRequest()
            inValue.Body = New Selviren.TcSms.SENDMMSRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.SENDMMSResponse = CType(Me, Selviren.TcSms.ServiceSoap).SENDMMS(inValue)
            Return retVal.Body.SENDMMSResult
        End Function

        ''' <summary>
        ''' The cast to ServiceSoap in the wrappers is a reference conversion of this same object.
        ''' It creates nothing new, and it cannot fail because the class implements the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_SENDTCKNSMS(ByVal request As Selviren.TcSms.SENDTCKNSMSRequest) As Selviren.TcSms.SENDTCKNSMSResponse Implements Selviren.TcSms.ServiceSoap.SENDTCKNSMS
            Return MyBase.Channel.SENDTCKNSMS(request)
        End Function

        ''' <summary>
        ''' The whole input is the one data string, so any structure the service expects inside it
        ''' must already be encoded by the caller.
        ''' </summary>
        Public Function SENDTCKNSMS(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.SENDTCKNSMSRequest = New Selviren.TcSms.SENDTCKNSMSRequest()
            inValue.Body = New Selviren.TcSms.SENDTCKNSMSRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.SENDTCKNSMSResponse = CType(Me, Selviren.TcSms.ServiceSoap).SENDTCKNSMS(inValue)
            Return retVal.Body.SENDTCKNSMSResult
        End Function

        ''' <summary>
        ''' Changes to the inherited Endpoint or ClientCredentials must be made before the first
        ''' call on a client; once the channel is open, later changes do not reach it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_SENDPN(ByVal request As Selviren.TcSms.SENDPNRequest) As Selviren.TcSms.SENDPNResponse Implements Selviren.TcSms.ServiceSoap.SENDPN
            Return MyBase.Channel.SENDPN(request)
        End Function

        ''' <summary>
        ''' Returns the result without inspecting it. An error that the service reports inside the
        ''' string, rather than as a fault, therefore comes back as an ordinary return value.
        ''' </summary>
        Public Function SENDPN(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.SENDPNRequest = New Selviren.TcSms.SENDPNRequest()
            inValue.Body = New Selviren.TcSms.SENDPNRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.SENDPNResponse = CType(Me, Selviren.TcSms.ServiceSoap).SENDPN(inValue)
            Return retVal.Body.SENDPNResult
        End Function

        ''' <summary>
        ''' Send and receive timeouts, message size limits and security settings all come from the
        ''' binding chosen at construction, not from this member.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_SENDVIPSMS(ByVal request As Selviren.TcSms.SENDVIPSMSRequest) As Selviren.TcSms.SENDVIPSMSResponse Implements Selviren.TcSms.ServiceSoap.SENDVIPSMS
            Return MyBase.Channel.SENDVIPSMS(request)
        End Function

        Public Function SENDVIPSMS(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.SENDVIPSMSRequest = New Selviren.TcSms.SENDVIPSMSRequest()
            inValue.Body = New Selviren.TcSms.SENDVIPSMSRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.SENDVIPSMSResponse = CType(Me, Selviren.TcSms.ServiceSoap).SENDVIPSMS(inValue)
            Return retVal.Body.SENDVIPSMSResult
        End Function

        ''' <summary>
        ''' Nothing in this class retries: a failed call raises its exception once, and calling this
        ''' operation is just another independent request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_RESENDMESSAGE(ByVal request As Selviren.TcSms.RESENDMESSAGERequest) As Selviren.TcSms.RESENDMESSAGEResponse Implements Selviren.TcSms.ServiceSoap.RESENDMESSAGE
            Return MyBase.Channel.RESENDMESSAGE(request)
        End Function

        Public Function RESENDMESSAGE(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.RESENDMESSAGERequest = New Selviren.TcSms.RESENDMESSAGERequest()
            inValue.Body = New Selviren.TcSms.RESENDMESSAGERequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.RESENDMESSAGEResponse = CType(Me, Selviren.TcSms.ServiceSoap).RESENDMESSAGE(inValue)
            Return retVal.Body.RESENDMESSAGEResult
        End Function

        ''' <summary>
        ''' Repeated calls are sent as repeated requests. The client keeps no record of earlier
        ''' ones, so any handling of duplicates is left to the service.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_CREATEBLACKLIST(ByVal request As Selviren.TcSms.CREATEBLACKLISTRequest) As Selviren.TcSms.CREATEBLACKLISTResponse Implements Selviren.TcSms.ServiceSoap.CREATEBLACKLIST
            Return MyBase.Channel.CREATEBLACKLIST(request)
        End Function

        Public Function CREATEBLACKLIST(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.CREATEBLACKLISTRequest = New Selviren.TcSms.CREATEBLACKLISTRequest()
            inValue.Body = New Selviren.TcSms.CREATEBLACKLISTRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.CREATEBLACKLISTResponse = CType(Me, Selviren.TcSms.ServiceSoap).CREATEBLACKLIST(inValue)
            Return retVal.Body.CREATEBLACKLISTResult
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_GETBLACKLIST(ByVal request As Selviren.TcSms.GETBLACKLISTRequest) As Selviren.TcSms.GETBLACKLISTResponse Implements Selviren.TcSms.ServiceSoap.GETBLACKLIST
            Return MyBase.Channel.GETBLACKLIST(request)
        End Function

        ''' <summary>
        ''' Reads and writes share the same one-string request shape; the only difference between
        ''' operations is which contract operation receives the request.
        ''' </summary>
        Public Function GETBLACKLIST(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.GETBLACKLISTRequest = New Selviren.TcSms.GETBLACKLISTRequest()
            inValue.Body = New Selviren.TcSms.GETBLACKLISTRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.GETBLACKLISTResponse = CType(Me, Selviren.TcSms.ServiceSoap).GETBLACKLIST(inValue)
            Return retVal.Body.GETBLACKLISTResult
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_REMOVEBLACKLIST(ByVal request As Selviren.TcSms.REMOVEBLACKLISTRequest) As Selviren.TcSms.REMOVEBLACKLISTResponse Implements Selviren.TcSms.ServiceSoap.REMOVEBLACKLIST
            Return MyBase.Channel.REMOVEBLACKLIST(request)
        End Function

        ''' <summary>
        ''' Each call is a separate round trip, and nothing here groups CREATEBLACKLIST,
        ''' GETBLACKLIST and REMOVEBLACKLIST into one batch or transaction.
        ''' </summary>
        Public Function REMOVEBLACKLIST(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.REMOVEBLACKLISTRequest = New Selviren.TcSms.REMOVEBLACKLISTRequest()
            inValue.Body = New Selviren.TcSms.REMOVEBLACKLISTRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.REMOVEBLACKLISTResponse = CType(Me, Selviren.TcSms.ServiceSoap).REMOVEBLACKLIST(inValue)
            Return retVal.Body.REMOVEBLACKLISTResult
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_CREATEMEMBER(ByVal request As Selviren.TcSms.CREATEMEMBERRequest) As Selviren.TcSms.CREATEMEMBERResponse Implements Selviren.TcSms.ServiceSoap.CREATEMEMBER
            Return MyBase.Channel.CREATEMEMBER(request)
        End Function

        ''' <summary>
        ''' Accepts Nothing as data without complaint; what reaches the service in that case depends
        ''' on how the request body is serialized.
        ''' </summary>
        Public Function CREATEMEMBER(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.CREATEMEMBERRequest = New Selviren.TcSms.CREATEMEMBERRequest()
            inValue.Body = New Selviren.TcSms.CREATEMEMBERRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.CREATEMEMBERResponse = CType(Me, Selviren.TcSms.ServiceSoap).CREATEMEMBER(inValue)
            Return retVal.Body.CREATEMEMBERResult
        End Function

        ''' <summary>
        ''' Forwards the request without copying or checking it, so a Nothing request goes to the
        ''' channel as it is.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_GETMEMBERFIELDS(ByVal request As Selviren.TcSms.GETMEMBERFIELDSRequest) As Selviren.TcSms.GETMEMBERFIELDSResponse Implements Selviren.TcSms.ServiceSoap.GETMEMBERFIELDS
            Return MyBase.Channel.GETMEMBERFIELDS(request)
        End Function

        ''' <summary>
        ''' No call order between operations is enforced here, so any order the service requires
        ''' must be kept by the caller.
        ''' </summary>
        Public Function GETMEMBERFIELDS(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.GETMEMBERFIELDSRequest = New Selviren.TcSms.GETMEMBERFIELDSRequest()
            inValue.Body = New Selviren.TcSms.GETMEMBERFIELDSRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.GETMEMBERFIELDSResponse = CType(Me, Selviren.TcSms.ServiceSoap).GETMEMBERFIELDS(inValue)
            Return retVal.Body.GETMEMBERFIELDSResult
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_UPDATEMEMBER(ByVal request As Selviren.TcSms.UPDATEMEMBERRequest) As Selviren.TcSms.UPDATEMEMBERResponse Implements Selviren.TcSms.ServiceSoap.UPDATEMEMBER
            Return MyBase.Channel.UPDATEMEMBER(request)
        End Function

        Public Function UPDATEMEMBER(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.UPDATEMEMBERRequest = New Selviren.TcSms.UPDATEMEMBERRequest()
            inValue.Body = New Selviren.TcSms.UPDATEMEMBERRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.UPDATEMEMBERResponse = CType(Me, Selviren.TcSms.ServiceSoap).UPDATEMEMBER(inValue)
            Return retVal.Body.UPDATEMEMBERResult
        End Function

        ''' <summary>
        ''' EditorBrowsableState.Advanced only hides this member from editor member lists. It
        ''' remains public and callable, just like the wrappers.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_CREATECAMPAIGN(ByVal request As Selviren.TcSms.CREATECAMPAIGNRequest) As Selviren.TcSms.CREATECAMPAIGNResponse Implements Selviren.TcSms.ServiceSoap.CREATECAMPAIGN
            Return MyBase.Channel.CREATECAMPAIGN(request)
        End Function

        Public Function CREATECAMPAIGN(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.CREATECAMPAIGNRequest = New Selviren.TcSms.CREATECAMPAIGNRequest()
            inValue.Body = New Selviren.TcSms.CREATECAMPAIGNRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.CREATECAMPAIGNResponse = CType(Me, Selviren.TcSms.ServiceSoap).CREATECAMPAIGN(inValue)
            Return retVal.Body.CREATECAMPAIGNResult
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_GETCAMPAIGN(ByVal request As Selviren.TcSms.GETCAMPAIGNRequest) As Selviren.TcSms.GETCAMPAIGNResponse Implements Selviren.TcSms.ServiceSoap.GETCAMPAIGN
            Return MyBase.Channel.GETCAMPAIGN(request)
        End Function

        ''' <summary>
        ''' Once the client has been closed or aborted, calls fail because the inherited channel is
        ''' gone. A closed client cannot be reopened, so a new ServiceSoapClient is needed.
        ''' </summary>
        Public Function GETCAMPAIGN(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.GETCAMPAIGNRequest = New Selviren.TcSms.GETCAMPAIGNRequest()
            inValue.Body = New Selviren.TcSms.GETCAMPAIGNRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.GETCAMPAIGNResponse = CType(Me, Selviren.TcSms.ServiceSoap).GETCAMPAIGN(inValue)
            Return retVal.Body.GETCAMPAIGNResult
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_UPDATECAMPAIGNSTATUS(ByVal request As Selviren.TcSms.UPDATECAMPAIGNSTATUSRequest) As Selviren.TcSms.UPDATECAMPAIGNSTATUSResponse Implements Selviren.TcSms.ServiceSoap.UPDATECAMPAIGNSTATUS
            Return MyBase.Channel.UPDATECAMPAIGNSTATUS(request)
        End Function

        Public Function UPDATECAMPAIGNSTATUS(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.UPDATECAMPAIGNSTATUSRequest = New Selviren.TcSms.UPDATECAMPAIGNSTATUSRequest()
            inValue.Body = New Selviren.TcSms.UPDATECAMPAIGNSTATUSRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.UPDATECAMPAIGNSTATUSResponse = CType(Me, Selviren.TcSms.ServiceSoap).UPDATECAMPAIGNSTATUS(inValue)
            Return retVal.Body.UPDATECAMPAIGNSTATUSResult
        End Function

        ''' <summary>
        ''' Like the other typed members, this one forwards through MyBase.Channel, so any endpoint
        ''' behaviors or message inspectors added before the first call also see this request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_GETUNSUBSCRIBEHISTORY(ByVal request As Selviren.TcSms.GETUNSUBSCRIBEHISTORYRequest) As Selviren.TcSms.GETUNSUBSCRIBEHISTORYResponse Implements Selviren.TcSms.ServiceSoap.GETUNSUBSCRIBEHISTORY
            Return MyBase.Channel.GETUNSUBSCRIBEHISTORY(request)
        End Function

        Public Function GETUNSUBSCRIBEHISTORY(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.GETUNSUBSCRIBEHISTORYRequest = New Selviren.TcSms.GETUNSUBSCRIBEHISTORYRequest()
            inValue.Body = New Selviren.TcSms.GETUNSUBSCRIBEHISTORYRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.GETUNSUBSCRIBEHISTORYResponse = CType(Me, Selviren.TcSms.ServiceSoap).GETUNSUBSCRIBEHISTORY(inValue)
            Return retVal.Body.GETUNSUBSCRIBEHISTORYResult
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_GETMSGHISTORY(ByVal request As Selviren.TcSms.GETMSGHISTORYRequest) As Selviren.TcSms.GETMSGHISTORYResponse Implements Selviren.TcSms.ServiceSoap.GETMSGHISTORY
            Return MyBase.Channel.GETMSGHISTORY(request)
        End Function

        ''' <summary>
        ''' A reply larger than the binding's maximum received message size is rejected with a
        ''' CommunicationException before this line runs.
        ''' </summary>
        Public Function GETMSGHISTORY(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.GETMSGHISTORYRequest = New Selviren.TcSms.GETMSGHISTORYRequest()
            inValue.Body = New Selviren.TcSms.GETMSGHISTORYRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.GETMSGHISTORYResponse = CType(Me, Selviren.TcSms.ServiceSoap).GETMSGHISTORY(inValue)
            Return retVal.Body.GETMSGHISTORYResult
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_GETLINKCLICKHISTORY(ByVal request As Selviren.TcSms.GETLINKCLICKHISTORYRequest) As Selviren.TcSms.GETLINKCLICKHISTORYResponse Implements Selviren.TcSms.ServiceSoap.GETLINKCLICKHISTORY
            Return MyBase.Channel.GETLINKCLICKHISTORY(request)
        End Function

        Public Function GETLINKCLICKHISTORY(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.GETLINKCLICKHISTORYRequest = New Selviren.TcSms.GETLINKCLICKHISTORYRequest()
            inValue.Body = New Selviren.TcSms.GETLINKCLICKHISTORYRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.GETLINKCLICKHISTORYResponse = CType(Me, Selviren.TcSms.ServiceSoap).GETLINKCLICKHISTORY(inValue)
            Return retVal.Body.GETLINKCLICKHISTORYResult
        End Function

        ''' <summary>
        ''' Each call is a request and reply started by the client. This client has no callback
        ''' channel, so it obtains anything from the service only by calling it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_RECEIVESMS(ByVal request As Selviren.TcSms.RECEIVESMSRequest) As Selviren.TcSms.RECEIVESMSResponse Implements Selviren.TcSms.ServiceSoap.RECEIVESMS
            Return MyBase.Channel.RECEIVESMS(request)
        End Function

        Public Function RECEIVESMS(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.RECEIVESMSRequest = New Selviren.TcSms.RECEIVESMSRequest()
            inValue.Body = New Selviren.TcSms.RECEIVESMSRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.RECEIVESMSResponse = CType(Me, Selviren.TcSms.ServiceSoap).RECEIVESMS(inValue)
            Return retVal.Body.RECEIVESMSResult
        End Function

        ''' <summary>
        ''' Typed members return the whole response object, so callers who take this route see the
        ''' full response message rather than only its result string.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_GETACCOUNTINFO(ByVal request As Selviren.TcSms.GETACCOUNTINFORequest) As Selviren.TcSms.GETACCOUNTINFOResponse Implements Selviren.TcSms.ServiceSoap.GETACCOUNTINFO
            Return MyBase.Channel.GETACCOUNTINFO(request)
        End Function

        Public Function GETACCOUNTINFO(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.GETACCOUNTINFORequest = New Selviren.TcSms.GETACCOUNTINFORequest()
            inValue.Body = New Selviren.TcSms.GETACCOUNTINFORequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.GETACCOUNTINFOResponse = CType(Me, Selviren.TcSms.ServiceSoap).GETACCOUNTINFO(inValue)
            Return retVal.Body.GETACCOUNTINFOResult
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_SEARCHCAMPAIGN(ByVal request As Selviren.TcSms.SEARCHCAMPAIGNRequest) As Selviren.TcSms.SEARCHCAMPAIGNResponse Implements Selviren.TcSms.ServiceSoap.SEARCHCAMPAIGN
            Return MyBase.Channel.SEARCHCAMPAIGN(request)
        End Function

        Public Function SEARCHCAMPAIGN(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.SEARCHCAMPAIGNRequest = New Selviren.TcSms.SEARCHCAMPAIGNRequest()
            inValue.Body = New Selviren.TcSms.SEARCHCAMPAIGNRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.SEARCHCAMPAIGNResponse = CType(Me, Selviren.TcSms.ServiceSoap).SEARCHCAMPAIGN(inValue)
            Return retVal.Body.SEARCHCAMPAIGNResult
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_GETMESSAGEJOBSTATISTICS(ByVal request As Selviren.TcSms.GETMESSAGEJOBSTATISTICSRequest) As Selviren.TcSms.GETMESSAGEJOBSTATISTICSResponse Implements Selviren.TcSms.ServiceSoap.GETMESSAGEJOBSTATISTICS
            Return MyBase.Channel.GETMESSAGEJOBSTATISTICS(request)
        End Function

        ''' <summary>
        ''' This operation uses the same channel as every other one, so calls from several threads
        ''' on one client share that channel and its faulted state.
        ''' </summary>
        Public Function GETMESSAGEJOBSTATISTICS(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.GETMESSAGEJOBSTATISTICSRequest = New Selviren.TcSms.GETMESSAGEJOBSTATISTICSRequest()
            inValue.Body = New Selviren.TcSms.GETMESSAGEJOBSTATISTICSRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.GETMESSAGEJOBSTATISTICSResponse = CType(Me, Selviren.TcSms.ServiceSoap).GETMESSAGEJOBSTATISTICS(inValue)
            Return retVal.Body.GETMESSAGEJOBSTATISTICSResult
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_BULKMEMBERTRANSFER(ByVal request As Selviren.TcSms.BULKMEMBERTRANSFERRequest) As Selviren.TcSms.BULKMEMBERTRANSFERResponse Implements Selviren.TcSms.ServiceSoap.BULKMEMBERTRANSFER
            Return MyBase.Channel.BULKMEMBERTRANSFER(request)
        End Function

        ''' <summary>
        ''' Bulk input travels as the one data string in a single message, so its size, like any
        ''' payload, is limited by the binding's quotas.
        ''' </summary>
        Public Function BULKMEMBERTRANSFER(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.BULKMEMBERTRANSFERRequest = New Selviren.TcSms.BULKMEMBERTRANSFERRequest()
            inValue.Body = New Selviren.TcSms.BULKMEMBERTRANSFERRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.BULKMEMBERTRANSFERResponse = CType(Me, Selviren.TcSms.ServiceSoap).BULKMEMBERTRANSFER(inValue)
            Return retVal.Body.BULKMEMBERTRANSFERResult
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_INSTANTSMS(ByVal request As Selviren.TcSms.INSTANTSMSRequest) As Selviren.TcSms.INSTANTSMSResponse Implements Selviren.TcSms.ServiceSoap.INSTANTSMS
            Return MyBase.Channel.INSTANTSMS(request)
        End Function

        ''' <summary>
        ''' A TimeoutException here does not show whether the service processed the request, so
        ''' calling again can repeat its effect.
        ''' </summary>
        Public Function INSTANTSMS(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.INSTANTSMSRequest = New Selviren.TcSms.INSTANTSMSRequest()
            inValue.Body = New Selviren.TcSms.INSTANTSMSRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.INSTANTSMSResponse = CType(Me, Selviren.TcSms.ServiceSoap).INSTANTSMS(inValue)
            Return retVal.Body.INSTANTSMSResult
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_INSTANTTCKN(ByVal request As Selviren.TcSms.INSTANTTCKNRequest) As Selviren.TcSms.INSTANTTCKNResponse Implements Selviren.TcSms.ServiceSoap.INSTANTTCKN
            Return MyBase.Channel.INSTANTTCKN(request)
        End Function

        Public Function INSTANTTCKN(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.INSTANTTCKNRequest = New Selviren.TcSms.INSTANTTCKNRequest()
            inValue.Body = New Selviren.TcSms.INSTANTTCKNRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.INSTANTTCKNResponse = CType(Me, Selviren.TcSms.ServiceSoap).INSTANTTCKN(inValue)
            Return retVal.Body.INSTANTTCKNResult
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_INSTANTMMS(ByVal request As Selviren.TcSms.INSTANTMMSRequest) As Selviren.TcSms.INSTANTMMSResponse Implements Selviren.TcSms.ServiceSoap.INSTANTMMS
            Return MyBase.Channel.INSTANTMMS(request)
        End Function

        Public Function INSTANTMMS(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.INSTANTMMSRequest = New Selviren.TcSms.INSTANTMMSRequest()
            inValue.Body = New Selviren.TcSms.INSTANTMMSRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.INSTANTMMSResponse = CType(Me, Selviren.TcSms.ServiceSoap).INSTANTMMS(inValue)
            Return retVal.Body.INSTANTMMSResult
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_COMPLETECAMPAIGN(ByVal request As Selviren.TcSms.COMPLETECAMPAIGNRequest) As Selviren.TcSms.COMPLETECAMPAIGNResponse Implements Selviren.TcSms.ServiceSoap.COMPLETECAMPAIGN
            Return MyBase.Channel.COMPLETECAMPAIGN(request)
        End Function

        ''' <summary>
        ''' Sends only what data holds; this client adds no state from CREATECAMPAIGN or any other
        ''' earlier call.
        ''' </summary>
        Public Function COMPLETECAMPAIGN(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.COMPLETECAMPAIGNRequest = New Selviren.TcSms.COMPLETECAMPAIGNRequest()
            inValue.Body = New Selviren.TcSms.COMPLETECAMPAIGNRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.COMPLETECAMPAIGNResponse = CType(Me, Selviren.TcSms.ServiceSoap).COMPLETECAMPAIGN(inValue)
            Return retVal.Body.COMPLETECAMPAIGNResult
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_GETENTERPRISESCHEDULEJOB(ByVal request As Selviren.TcSms.GETENTERPRISESCHEDULEJOBRequest) As Selviren.TcSms.GETENTERPRISESCHEDULEJOBResponse Implements Selviren.TcSms.ServiceSoap.GETENTERPRISESCHEDULEJOB
            Return MyBase.Channel.GETENTERPRISESCHEDULEJOB(request)
        End Function

        Public Function GETENTERPRISESCHEDULEJOB(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.GETENTERPRISESCHEDULEJOBRequest = New Selviren.TcSms.GETENTERPRISESCHEDULEJOBRequest()
            inValue.Body = New Selviren.TcSms.GETENTERPRISESCHEDULEJOBRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.GETENTERPRISESCHEDULEJOBResponse = CType(Me, Selviren.TcSms.ServiceSoap).GETENTERPRISESCHEDULEJOB(inValue)
            Return retVal.Body.GETENTERPRISESCHEDULEJOBResult
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_CREATEMEMBERGROUP(ByVal request As Selviren.TcSms.CREATEMEMBERGROUPRequest) As Selviren.TcSms.CREATEMEMBERGROUPResponse Implements Selviren.TcSms.ServiceSoap.CREATEMEMBERGROUP
            Return MyBase.Channel.CREATEMEMBERGROUP(request)
        End Function

        Public Function CREATEMEMBERGROUP(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.CREATEMEMBERGROUPRequest = New Selviren.TcSms.CREATEMEMBERGROUPRequest()
            inValue.Body = New Selviren.TcSms.CREATEMEMBERGROUPRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.CREATEMEMBERGROUPResponse = CType(Me, Selviren.TcSms.ServiceSoap).CREATEMEMBERGROUP(inValue)
            Return retVal.Body.CREATEMEMBERGROUPResult
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_SENDMESSAGE(ByVal request As Selviren.TcSms.SENDMESSAGERequest) As Selviren.TcSms.SENDMESSAGEResponse Implements Selviren.TcSms.ServiceSoap.SENDMESSAGE
            Return MyBase.Channel.SENDMESSAGE(request)
        End Function

        ''' <summary>
        ''' Nothing in this class calls GETTOKEN or stores its result. A value it returns reaches
        ''' this request, or any other, only if the caller puts it inside data.
        ''' </summary>
        Public Function SENDMESSAGE(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.SENDMESSAGERequest = New Selviren.TcSms.SENDMESSAGERequest()
            inValue.Body = New Selviren.TcSms.SENDMESSAGERequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.SENDMESSAGEResponse = CType(Me, Selviren.TcSms.ServiceSoap).SENDMESSAGE(inValue)
            Return retVal.Body.SENDMESSAGEResult
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_GETTEMPLATELIST(ByVal request As Selviren.TcSms.GETTEMPLATELISTRequest) As Selviren.TcSms.GETTEMPLATELISTResponse Implements Selviren.TcSms.ServiceSoap.GETTEMPLATELIST
            Return MyBase.Channel.GETTEMPLATELIST(request)
        End Function

        Public Function GETTEMPLATELIST(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.GETTEMPLATELISTRequest = New Selviren.TcSms.GETTEMPLATELISTRequest()
            inValue.Body = New Selviren.TcSms.GETTEMPLATELISTRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.GETTEMPLATELISTResponse = CType(Me, Selviren.TcSms.ServiceSoap).GETTEMPLATELIST(inValue)
            Return retVal.Body.GETTEMPLATELISTResult
        End Function

        ''' <summary>
        ''' To add an operation, write a typed member with its own Implements clause plus a matching
        ''' string wrapper, following the same pattern as the pairs above.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function TcSms_ServiceSoap_GETPREFERENCECATEGORY(ByVal request As Selviren.TcSms.GETPREFERENCECATEGORYRequest) As Selviren.TcSms.GETPREFERENCECATEGORYResponse Implements Selviren.TcSms.ServiceSoap.GETPREFERENCECATEGORY
            Return MyBase.Channel.GETPREFERENCECATEGORY(request)
        End Function

        Public Function GETPREFERENCECATEGORY(ByVal data As String) As String
            Dim inValue As Selviren.TcSms.GETPREFERENCECATEGORYRequest = New Selviren.TcSms.GETPREFERENCECATEGORYRequest()
            inValue.Body = New Selviren.TcSms.GETPREFERENCECATEGORYRequestBody()
            inValue.Body.data = data
            Dim retVal As Selviren.TcSms.GETPREFERENCECATEGORYResponse = CType(Me, Selviren.TcSms.ServiceSoap).GETPREFERENCECATEGORY(inValue)
            Return retVal.Body.GETPREFERENCECATEGORYResult
        End Function

    End Class
End Namespace
