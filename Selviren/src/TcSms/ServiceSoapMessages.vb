Option Strict On
Option Explicit On


Namespace TcSms
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETTOKENRequest
        
        ''' <summary>
        ''' With IsWrapped false, Body is itself the GETTOKEN element in the SOAP body, named by
        ''' Name here rather than by the class.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETTOKEN", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETTOKENRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETTOKENRequestBody
        
        ''' <summary>
        ''' Order 0 with EmitDefaultValue false means a data of Nothing is left out, so GETTOKEN
        ''' arrives with no child element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETTOKENResponse
        
        ''' <summary>
        ''' Filled from the GETTOKENResponse element of the reply; ServiceSoap.GETTOKEN returns this
        ''' wrapper, and the answer is read through Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETTOKENResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETTOKENResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETTOKENResponseBody
        
        ''' <summary>
        ''' It is not IsRequired, so a reply without GETTOKENResult leaves this Nothing instead of
        ''' throwing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GETTOKENResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CANCELMESSAGERequest
        
        ''' <summary>
        ''' The element name CANCELMESSAGE comes from this attribute, so the class could be renamed
        ''' without changing the message.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CANCELMESSAGE", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.CANCELMESSAGERequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CANCELMESSAGERequestBody
        
        ''' <summary>
        ''' Written in the tempuri namespace set by the DataContract above. The string is escaped,
        ''' so "a&lt;b" is sent as a&amp;lt;b.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CANCELMESSAGEResponse
        
        ''' <summary>
        ''' IsWrapped false: no outer wrapper around CANCELMESSAGEResponse is expected in the reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CANCELMESSAGEResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.CANCELMESSAGEResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CANCELMESSAGEResponseBody
        
        ''' <summary>
        ''' Arrives unescaped, so &amp;lt; in the reply becomes &lt; here, leaving any XML inside
        ''' for the caller to parse.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public CANCELMESSAGEResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETREPORTRequest
        
        ''' <summary>
        ''' ServiceSoap.GETREPORT takes this class, so Body must hold a GETREPORTRequestBody before
        ''' the call.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETREPORT", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETREPORTRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETREPORTRequestBody
        
        ''' <summary>
        ''' DataMember sets no Name, so the field name becomes the element name; renaming data
        ''' changes the request.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETREPORTResponse
        
        ''' <summary>
        ''' Read from the GETREPORTResponse element; Body is the only member of the response.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETREPORTResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETREPORTResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETREPORTResponseBody
        
        ''' <summary>
        ''' It matches the GETREPORTResult element by field name, so renaming the field makes
        ''' replies deserialize to Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GETREPORTResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SENDEMLRequest
        
        ''' <summary>
        ''' Order 0 puts Body first, and it is the only body member of the SENDEML message.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SENDEML", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.SENDEMLRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SENDEMLRequestBody
        
        ''' <summary>
        ''' An empty string is still written as an empty element, since only Nothing counts as the
        ''' default value that EmitDefaultValue false drops.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SENDEMLResponse
        
        ''' <summary>
        ''' Filled from SENDEMLResponse in the reply; callers reach the result through Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SENDEMLResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.SENDEMLResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SENDEMLResponseBody
        
        ''' <summary>
        ''' EmitDefaultValue only affects writing. When reading, a SENDEMLResult element that is
        ''' present but empty gives an empty string, not Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public SENDEMLResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SENDSMSRequest
        
        ''' <summary>
        ''' With IsWrapped false, the SENDSMS element named here sits directly in the SOAP body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SENDSMS", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.SENDSMSRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SENDSMSRequestBody
        
        ''' <summary>
        ''' The single member has Order 0, so a data of Nothing leaves SENDSMS empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SENDSMSResponse
        
        ''' <summary>
        ''' IsWrapped false: SENDSMSResponse is expected directly in the reply body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SENDSMSResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.SENDSMSResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SENDSMSResponseBody
        
        ''' <summary>
        ''' A reply without SENDSMSResult leaves this Nothing, since the member is not IsRequired.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public SENDSMSResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SENDMMSRequest
        
        ''' <summary>
        ''' The element name SENDMMS is set here; it must match the name the service expects in the
        ''' request body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SENDMMS", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.SENDMMSRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SENDMMSRequestBody
        
        ''' <summary>
        ''' The string is escaped on the way out, so markup inside it arrives as text inside data,
        ''' not as child elements of SENDMMS.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SENDMMSResponse
        
        ''' <summary>
        ''' Filled from SENDMMSResponse; ServiceSoap.SENDMMS hands this wrapper back to the caller.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SENDMMSResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.SENDMMSResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SENDMMSResponseBody
        
        ''' <summary>
        ''' Element and field share the name SENDMMSResult, because no DataMember Name is given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public SENDMMSResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SENDTCKNSMSRequest
        
        ''' <summary>
        ''' ServiceSoap.SENDTCKNSMS takes this class, with Body holding a SENDTCKNSMSRequestBody.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SENDTCKNSMS", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.SENDTCKNSMSRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SENDTCKNSMSRequestBody
        
        ''' <summary>
        ''' It is in the tempuri namespace from the DataContract, the same namespace as the
        ''' SENDTCKNSMS element around it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SENDTCKNSMSResponse
        
        ''' <summary>
        ''' Read from SENDTCKNSMSResponse; Body is its only member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SENDTCKNSMSResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.SENDTCKNSMSResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SENDTCKNSMSResponseBody
        
        ''' <summary>
        ''' Arrives unescaped: "x&amp;amp;y" in the reply becomes "x&amp;y" here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public SENDTCKNSMSResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SENDPNRequest
        
        ''' <summary>
        ''' With IsWrapped false, Body itself is the SENDPN element, named by Name rather than by
        ''' the class.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SENDPN", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.SENDPNRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SENDPNRequestBody
        
        ''' <summary>
        ''' A data of Nothing is omitted because EmitDefaultValue is false, while an empty string is
        ''' still sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SENDPNResponse
        
        ''' <summary>
        ''' Filled from SENDPNResponse in the reply, and read through Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SENDPNResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.SENDPNResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SENDPNResponseBody
        
        ''' <summary>
        ''' It is not IsRequired, so a missing SENDPNResult element leaves the field Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public SENDPNResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SENDVIPSMSRequest
        
        ''' <summary>
        ''' The element name SENDVIPSMS comes from this attribute, independent of the class name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SENDVIPSMS", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.SENDVIPSMSRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SENDVIPSMSRequestBody
        
        ''' <summary>
        ''' No DataMember Name is given, so renaming this field would rename the element the service
        ''' receives.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SENDVIPSMSResponse
        
        ''' <summary>
        ''' IsWrapped false: the reply body holds SENDVIPSMSResponse with no extra wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SENDVIPSMSResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.SENDVIPSMSResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SENDVIPSMSResponseBody
        
        ''' <summary>
        ''' It matches SENDVIPSMSResult by field name; after a rename, replies would leave it
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public SENDVIPSMSResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class RESENDMESSAGERequest
        
        ''' <summary>
        ''' ServiceSoap.RESENDMESSAGE takes this class; Body must be set to a
        ''' RESENDMESSAGERequestBody.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RESENDMESSAGE", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.RESENDMESSAGERequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class RESENDMESSAGERequestBody
        
        ''' <summary>
        ''' The text is escaped when written, so "a&lt;b" becomes a&amp;lt;b on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class RESENDMESSAGEResponse
        
        ''' <summary>
        ''' Filled from RESENDMESSAGEResponse; the answer is reached through Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RESENDMESSAGEResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.RESENDMESSAGEResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class RESENDMESSAGEResponseBody
        
        ''' <summary>
        ''' Arrives unescaped, so any markup it carries is left for the caller to parse.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public RESENDMESSAGEResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CREATEBLACKLISTRequest
        
        ''' <summary>
        ''' Order 0 puts Body first, and it is the only member of the CREATEBLACKLIST message.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CREATEBLACKLIST", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.CREATEBLACKLISTRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CREATEBLACKLISTRequestBody
        
        ''' <summary>
        ''' Order 0 with EmitDefaultValue false means a data of Nothing sends CREATEBLACKLIST with
        ''' no child.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CREATEBLACKLISTResponse
        
        ''' <summary>
        ''' IsWrapped false: CREATEBLACKLISTResponse sits directly in the reply body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CREATEBLACKLISTResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.CREATEBLACKLISTResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CREATEBLACKLISTResponseBody
        
        ''' <summary>
        ''' It is not IsRequired, so a reply without CREATEBLACKLISTResult leaves this Nothing
        ''' rather than throwing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public CREATEBLACKLISTResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETBLACKLISTRequest
        
        ''' <summary>
        ''' With IsWrapped false, the GETBLACKLIST element named here is the body itself.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETBLACKLIST", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETBLACKLISTRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETBLACKLISTRequestBody
        
        ''' <summary>
        ''' Written in the tempuri namespace set by the DataContract attribute above.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETBLACKLISTResponse
        
        ''' <summary>
        ''' Read from GETBLACKLISTResponse; ServiceSoap.GETBLACKLIST returns this wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETBLACKLISTResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETBLACKLISTResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETBLACKLISTResponseBody
        
        ''' <summary>
        ''' An element that is present but empty gives an empty string here, while an absent one
        ''' gives Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GETBLACKLISTResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class REMOVEBLACKLISTRequest
        
        ''' <summary>
        ''' The element name REMOVEBLACKLIST comes from Name, so renaming the class does not change
        ''' the request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="REMOVEBLACKLIST", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.REMOVEBLACKLISTRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class REMOVEBLACKLISTRequestBody
        
        ''' <summary>
        ''' The field name is the element name, because DataMember sets no Name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class REMOVEBLACKLISTResponse
        
        ''' <summary>
        ''' Filled from REMOVEBLACKLISTResponse, and read through Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="REMOVEBLACKLISTResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.REMOVEBLACKLISTResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class REMOVEBLACKLISTResponseBody
        
        ''' <summary>
        ''' It matches the REMOVEBLACKLISTResult element by field name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public REMOVEBLACKLISTResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CREATEMEMBERRequest
        
        ''' <summary>
        ''' ServiceSoap.CREATEMEMBER takes this class, with Body holding a CREATEMEMBERRequestBody.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CREATEMEMBER", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.CREATEMEMBERRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CREATEMEMBERRequestBody
        
        ''' <summary>
        ''' Only Nothing is dropped by EmitDefaultValue false; an empty string is still sent as an
        ''' empty data element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CREATEMEMBERResponse
        
        ''' <summary>
        ''' IsWrapped false: no outer wrapper around CREATEMEMBERResponse is expected.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CREATEMEMBERResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.CREATEMEMBERResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CREATEMEMBERResponseBody
        
        ''' <summary>
        ''' Arrives unescaped: &amp;lt; and &amp;amp; in the reply become &lt; and &amp; here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public CREATEMEMBERResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETMEMBERFIELDSRequest
        
        ''' <summary>
        ''' With IsWrapped false, Body itself is the GETMEMBERFIELDS element in the SOAP body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETMEMBERFIELDS", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETMEMBERFIELDSRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETMEMBERFIELDSRequestBody
        
        ''' <summary>
        ''' The string is escaped when written, so markup in it reaches the service as text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETMEMBERFIELDSResponse
        
        ''' <summary>
        ''' Read from GETMEMBERFIELDSResponse; Body is the only member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETMEMBERFIELDSResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETMEMBERFIELDSResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETMEMBERFIELDSResponseBody
        
        ''' <summary>
        ''' It is not IsRequired, so a missing GETMEMBERFIELDSResult leaves this Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GETMEMBERFIELDSResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UPDATEMEMBERRequest
        
        ''' <summary>
        ''' The element name UPDATEMEMBER is set by this attribute, not by the class name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UPDATEMEMBER", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.UPDATEMEMBERRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UPDATEMEMBERRequestBody
        
        ''' <summary>
        ''' Order 0 is the only position, so a data of Nothing leaves UPDATEMEMBER empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UPDATEMEMBERResponse
        
        ''' <summary>
        ''' Filled from UPDATEMEMBERResponse; ServiceSoap.UPDATEMEMBER hands this wrapper back.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UPDATEMEMBERResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.UPDATEMEMBERResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UPDATEMEMBERResponseBody
        
        ''' <summary>
        ''' The element UPDATEMEMBERResult is matched by this field's name, so renaming it loses the
        ''' value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public UPDATEMEMBERResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CREATECAMPAIGNRequest
        
        ''' <summary>
        ''' ServiceSoap.CREATECAMPAIGN takes this class, so Body must hold a
        ''' CREATECAMPAIGNRequestBody.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CREATECAMPAIGN", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.CREATECAMPAIGNRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CREATECAMPAIGNRequestBody
        
        ''' <summary>
        ''' No DataMember Name is given, so the element is named data after the field.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CREATECAMPAIGNResponse
        
        ''' <summary>
        ''' IsWrapped false: CREATECAMPAIGNResponse is expected directly in the reply body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CREATECAMPAIGNResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.CREATECAMPAIGNResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CREATECAMPAIGNResponseBody
        
        ''' <summary>
        ''' Arrives unescaped, leaving any XML inside the text for the caller to parse.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public CREATECAMPAIGNResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETCAMPAIGNRequest
        
        ''' <summary>
        ''' Order 0 puts Body first, as the only member of the GETCAMPAIGN message.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETCAMPAIGN", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETCAMPAIGNRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETCAMPAIGNRequestBody
        
        ''' <summary>
        ''' Written in the tempuri namespace, and a value of Nothing is omitted because
        ''' EmitDefaultValue is false.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETCAMPAIGNResponse
        
        ''' <summary>
        ''' Read from GETCAMPAIGNResponse, through Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETCAMPAIGNResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETCAMPAIGNResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETCAMPAIGNResponseBody
        
        ''' <summary>
        ''' It is not IsRequired, so a reply without GETCAMPAIGNResult gives Nothing here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GETCAMPAIGNResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UPDATECAMPAIGNSTATUSRequest
        
        ''' <summary>
        ''' With IsWrapped false, the UPDATECAMPAIGNSTATUS element named here is the body itself.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UPDATECAMPAIGNSTATUS", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.UPDATECAMPAIGNSTATUSRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UPDATECAMPAIGNSTATUSRequestBody
        
        ''' <summary>
        ''' The text is escaped on the way out, so "a&lt;b" travels as a&amp;lt;b.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UPDATECAMPAIGNSTATUSResponse
        
        ''' <summary>
        ''' Filled from UPDATECAMPAIGNSTATUSResponse in the reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UPDATECAMPAIGNSTATUSResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.UPDATECAMPAIGNSTATUSResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UPDATECAMPAIGNSTATUSResponseBody
        
        ''' <summary>
        ''' A present but empty element gives an empty string, while an absent one leaves Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public UPDATECAMPAIGNSTATUSResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETUNSUBSCRIBEHISTORYRequest
        
        ''' <summary>
        ''' The element name GETUNSUBSCRIBEHISTORY comes from this attribute and must match what the
        ''' service expects.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETUNSUBSCRIBEHISTORY", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETUNSUBSCRIBEHISTORYRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETUNSUBSCRIBEHISTORYRequestBody
        
        ''' <summary>
        ''' The field name is the element name, since DataMember sets no Name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETUNSUBSCRIBEHISTORYResponse
        
        ''' <summary>
        ''' IsWrapped false: no wrapper around GETUNSUBSCRIBEHISTORYResponse is expected.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETUNSUBSCRIBEHISTORYResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETUNSUBSCRIBEHISTORYResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETUNSUBSCRIBEHISTORYResponseBody
        
        ''' <summary>
        ''' It matches GETUNSUBSCRIBEHISTORYResult by field name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GETUNSUBSCRIBEHISTORYResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETMSGHISTORYRequest
        
        ''' <summary>
        ''' ServiceSoap.GETMSGHISTORY takes this class, with Body holding a
        ''' GETMSGHISTORYRequestBody.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETMSGHISTORY", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETMSGHISTORYRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETMSGHISTORYRequestBody
        
        ''' <summary>
        ''' A data of Nothing is dropped, so GETMSGHISTORY would arrive with no child element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETMSGHISTORYResponse
        
        ''' <summary>
        ''' Read from GETMSGHISTORYResponse; Body is its only member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETMSGHISTORYResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETMSGHISTORYResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETMSGHISTORYResponseBody
        
        ''' <summary>
        ''' Arrives unescaped: &amp;amp; in the reply becomes &amp; here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GETMSGHISTORYResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETLINKCLICKHISTORYRequest
        
        ''' <summary>
        ''' With IsWrapped false, Body itself is the GETLINKCLICKHISTORY element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETLINKCLICKHISTORY", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETLINKCLICKHISTORYRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETLINKCLICKHISTORYRequestBody
        
        ''' <summary>
        ''' Written in the tempuri namespace set by the DataContract attribute above.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETLINKCLICKHISTORYResponse
        
        ''' <summary>
        ''' Filled from GETLINKCLICKHISTORYResponse; callers reach the result through Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETLINKCLICKHISTORYResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETLINKCLICKHISTORYResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETLINKCLICKHISTORYResponseBody
        
        ''' <summary>
        ''' It is not IsRequired, so a missing GETLINKCLICKHISTORYResult leaves this Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GETLINKCLICKHISTORYResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class RECEIVESMSRequest
        
        ''' <summary>
        ''' The element name RECEIVESMS is set by Name, independent of the class name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RECEIVESMS", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.RECEIVESMSRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class RECEIVESMSRequestBody
        
        ''' <summary>
        ''' Markup in the string is escaped when written, so it is not sent as child elements.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class RECEIVESMSResponse
        
        ''' <summary>
        ''' IsWrapped false: RECEIVESMSResponse sits directly in the reply body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RECEIVESMSResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.RECEIVESMSResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class RECEIVESMSResponseBody
        
        ''' <summary>
        ''' It matches the RECEIVESMSResult element by field name, since no Name is given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public RECEIVESMSResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETACCOUNTINFORequest
        
        ''' <summary>
        ''' ServiceSoap.GETACCOUNTINFO takes this class, so Body must hold a
        ''' GETACCOUNTINFORequestBody.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETACCOUNTINFO", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETACCOUNTINFORequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETACCOUNTINFORequestBody
        
        ''' <summary>
        ''' Only Nothing is omitted; an empty string still produces an empty data element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETACCOUNTINFOResponse
        
        ''' <summary>
        ''' Read from GETACCOUNTINFOResponse, through Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETACCOUNTINFOResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETACCOUNTINFOResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETACCOUNTINFOResponseBody
        
        ''' <summary>
        ''' Arrives unescaped, so any structure in the text is left for the caller to parse.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GETACCOUNTINFOResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SEARCHCAMPAIGNRequest
        
        ''' <summary>
        ''' Order 0 puts Body first, as the only member of the SEARCHCAMPAIGN message.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SEARCHCAMPAIGN", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.SEARCHCAMPAIGNRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SEARCHCAMPAIGNRequestBody
        
        ''' <summary>
        ''' No DataMember Name is given, so renaming this field would rename the request element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SEARCHCAMPAIGNResponse
        
        ''' <summary>
        ''' IsWrapped false: no outer wrapper around SEARCHCAMPAIGNResponse is expected.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SEARCHCAMPAIGNResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.SEARCHCAMPAIGNResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SEARCHCAMPAIGNResponseBody
        
        ''' <summary>
        ''' It is not IsRequired, so a reply without SEARCHCAMPAIGNResult gives Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public SEARCHCAMPAIGNResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETMESSAGEJOBSTATISTICSRequest
        
        ''' <summary>
        ''' With IsWrapped false, the GETMESSAGEJOBSTATISTICS element named here is the body itself.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETMESSAGEJOBSTATISTICS", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETMESSAGEJOBSTATISTICSRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETMESSAGEJOBSTATISTICSRequestBody
        
        ''' <summary>
        ''' Written in the tempuri namespace, and a value of Nothing is left out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETMESSAGEJOBSTATISTICSResponse
        
        ''' <summary>
        ''' Filled from GETMESSAGEJOBSTATISTICSResponse in the reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETMESSAGEJOBSTATISTICSResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETMESSAGEJOBSTATISTICSResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETMESSAGEJOBSTATISTICSResponseBody
        
        ''' <summary>
        ''' A present but empty element gives an empty string, while an absent one leaves Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GETMESSAGEJOBSTATISTICSResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class BULKMEMBERTRANSFERRequest
        
        ''' <summary>
        ''' The element name BULKMEMBERTRANSFER comes from this attribute, not from the class.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="BULKMEMBERTRANSFER", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.BULKMEMBERTRANSFERRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class BULKMEMBERTRANSFERRequestBody
        
        ''' <summary>
        ''' The whole input goes out as this one escaped string, for example "a&lt;b" as a&amp;lt;b.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class BULKMEMBERTRANSFERResponse
        
        ''' <summary>
        ''' Read from BULKMEMBERTRANSFERResponse; Body is its only member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="BULKMEMBERTRANSFERResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.BULKMEMBERTRANSFERResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class BULKMEMBERTRANSFERResponseBody
        
        ''' <summary>
        ''' It matches BULKMEMBERTRANSFERResult by field name; renaming the field leaves it Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public BULKMEMBERTRANSFERResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class INSTANTSMSRequest
        
        ''' <summary>
        ''' ServiceSoap.INSTANTSMS takes this class, with Body holding an INSTANTSMSRequestBody.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="INSTANTSMS", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.INSTANTSMSRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class INSTANTSMSRequestBody
        
        ''' <summary>
        ''' Order 0 with EmitDefaultValue false: a data of Nothing leaves INSTANTSMS empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class INSTANTSMSResponse
        
        ''' <summary>
        ''' IsWrapped false: INSTANTSMSResponse is expected directly in the reply body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="INSTANTSMSResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.INSTANTSMSResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class INSTANTSMSResponseBody
        
        ''' <summary>
        ''' Arrives unescaped: &amp;lt; in the reply becomes &lt; here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public INSTANTSMSResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class INSTANTTCKNRequest
        
        ''' <summary>
        ''' With IsWrapped false, Body itself is the INSTANTTCKN element in the SOAP body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="INSTANTTCKN", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.INSTANTTCKNRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class INSTANTTCKNRequestBody
        
        ''' <summary>
        ''' The field name is the element name, because DataMember sets no Name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class INSTANTTCKNResponse
        
        ''' <summary>
        ''' Filled from INSTANTTCKNResponse, and read through Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="INSTANTTCKNResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.INSTANTTCKNResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class INSTANTTCKNResponseBody
        
        ''' <summary>
        ''' It is not IsRequired, so a missing INSTANTTCKNResult leaves this Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public INSTANTTCKNResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class INSTANTMMSRequest
        
        ''' <summary>
        ''' The element name INSTANTMMS is set here, so the class name could change without
        ''' affecting the message.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="INSTANTMMS", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.INSTANTMMSRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class INSTANTMMSRequestBody
        
        ''' <summary>
        ''' The string is escaped on the way out, so markup in it arrives as text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class INSTANTMMSResponse
        
        ''' <summary>
        ''' Read from INSTANTMMSResponse; ServiceSoap.INSTANTMMS returns this wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="INSTANTMMSResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.INSTANTMMSResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class INSTANTMMSResponseBody
        
        ''' <summary>
        ''' An empty element gives an empty string, while a missing one leaves Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public INSTANTMMSResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class COMPLETECAMPAIGNRequest
        
        ''' <summary>
        ''' ServiceSoap.COMPLETECAMPAIGN takes this class, so Body must be set before the call.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="COMPLETECAMPAIGN", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.COMPLETECAMPAIGNRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class COMPLETECAMPAIGNRequestBody
        
        ''' <summary>
        ''' Written in the tempuri namespace; Nothing is omitted, but an empty string is sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class COMPLETECAMPAIGNResponse
        
        ''' <summary>
        ''' IsWrapped false: COMPLETECAMPAIGNResponse sits directly in the reply body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="COMPLETECAMPAIGNResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.COMPLETECAMPAIGNResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class COMPLETECAMPAIGNResponseBody
        
        ''' <summary>
        ''' It matches the COMPLETECAMPAIGNResult element by field name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public COMPLETECAMPAIGNResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETENTERPRISESCHEDULEJOBRequest
        
        ''' <summary>
        ''' Order 0 puts Body first, as the only member of the GETENTERPRISESCHEDULEJOB message.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETENTERPRISESCHEDULEJOB", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETENTERPRISESCHEDULEJOBRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETENTERPRISESCHEDULEJOBRequestBody
        
        ''' <summary>
        ''' No DataMember Name is given, so the element is named data after the field.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETENTERPRISESCHEDULEJOBResponse
        
        ''' <summary>
        ''' Filled from GETENTERPRISESCHEDULEJOBResponse; callers reach the result through Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETENTERPRISESCHEDULEJOBResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETENTERPRISESCHEDULEJOBResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETENTERPRISESCHEDULEJOBResponseBody
        
        ''' <summary>
        ''' Arrives unescaped, leaving any XML inside for the caller to parse.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GETENTERPRISESCHEDULEJOBResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CREATEMEMBERGROUPRequest
        
        ''' <summary>
        ''' With IsWrapped false, the CREATEMEMBERGROUP element named here is the body itself.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CREATEMEMBERGROUP", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.CREATEMEMBERGROUPRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CREATEMEMBERGROUPRequestBody
        
        ''' <summary>
        ''' A data of Nothing is dropped because EmitDefaultValue is false, so CREATEMEMBERGROUP
        ''' would arrive empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CREATEMEMBERGROUPResponse
        
        ''' <summary>
        ''' Read from CREATEMEMBERGROUPResponse, through Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CREATEMEMBERGROUPResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.CREATEMEMBERGROUPResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CREATEMEMBERGROUPResponseBody
        
        ''' <summary>
        ''' It is not IsRequired, so a reply without CREATEMEMBERGROUPResult leaves this Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public CREATEMEMBERGROUPResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SENDMESSAGERequest
        
        ''' <summary>
        ''' The element name SENDMESSAGE comes from Name and must match the service's request
        ''' element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SENDMESSAGE", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.SENDMESSAGERequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SENDMESSAGERequestBody
        
        ''' <summary>
        ''' The text is escaped when written, so "a&lt;b" travels as a&amp;lt;b.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SENDMESSAGEResponse
        
        ''' <summary>
        ''' IsWrapped false: no wrapper around SENDMESSAGEResponse is expected.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SENDMESSAGEResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.SENDMESSAGEResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SENDMESSAGEResponseBody
        
        ''' <summary>
        ''' It matches SENDMESSAGEResult by field name, since no DataMember Name is given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public SENDMESSAGEResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETTEMPLATELISTRequest
        
        ''' <summary>
        ''' ServiceSoap.GETTEMPLATELIST takes this class, with Body holding a
        ''' GETTEMPLATELISTRequestBody.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETTEMPLATELIST", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETTEMPLATELISTRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETTEMPLATELISTRequestBody
        
        ''' <summary>
        ''' The field name is the element name; renaming data changes the request.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETTEMPLATELISTResponse
        
        ''' <summary>
        ''' Filled from GETTEMPLATELISTResponse in the reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETTEMPLATELISTResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETTEMPLATELISTResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETTEMPLATELISTResponseBody
        
        ''' <summary>
        ''' Arrives unescaped: &amp;amp; and &amp;lt; become &amp; and &lt; here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GETTEMPLATELISTResult As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETPREFERENCECATEGORYRequest
        
        ''' <summary>
        ''' With IsWrapped false, Body itself is the GETPREFERENCECATEGORY element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETPREFERENCECATEGORY", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETPREFERENCECATEGORYRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETPREFERENCECATEGORYRequestBody
        
        ''' <summary>
        ''' Written in the tempuri namespace; a value of Nothing is omitted, while an empty string
        ''' is still sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As String
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GETPREFERENCECATEGORYResponse
        
        ''' <summary>
        ''' Read from GETPREFERENCECATEGORYResponse; Body is its only member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GETPREFERENCECATEGORYResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.TcSms.GETPREFERENCECATEGORYResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GETPREFERENCECATEGORYResponseBody
        
        ''' <summary>
        ''' It is not IsRequired, so a missing GETPREFERENCECATEGORYResult leaves this Nothing
        ''' rather than throwing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GETPREFERENCECATEGORYResult As String
    End Class
    
End Namespace
