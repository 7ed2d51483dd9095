Option Strict On
Option Explicit On


Namespace SmsService
    
    ''' <summary>
    ''' Serializes as an ArrayOfString element in the tempuri namespace, with one string element per
    ''' entry in list order. Since it is a List(Of String), it is filled with Add before it goes
    ''' into a request body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfString", [Namespace]:="http://tempuri.org/", ItemName:="string"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfString
        Inherits System.Collections.Generic.List(Of String)
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SendSmsRequest
        
        ''' <summary>
        ''' With IsWrapped false no extra wrapper is written, so this Body is itself the SendSms
        ''' element inside the SOAP body. That element name comes from Name here, not from the class
        ''' name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSms", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.SmsService.SendSmsRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SendSmsRequestBody
        
        ''' <summary>
        ''' It has no Order, and the DataContractSerializer writes members without an Order before
        ''' the ordered ones. So UserName comes first, ahead of Password (1) through Description
        ''' (5).
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public UserName As String
        
        ''' <summary>
        ''' Because EmitDefaultValue is false, a Password left as Nothing is dropped from the
        ''' message rather than sent as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Password As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Header As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Number As String
        
        ''' <summary>
        ''' The text is written with XML escaping, so "a&lt;b" goes out as a&amp;lt;b and reaches
        ''' the service as the same three characters.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Message As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Description As String
        
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SendSmsResponse
        
        ''' <summary>
        ''' Filled from the SendSmsResponse element of the reply; the service's answer is read
        ''' through Body.SendSmsResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSmsResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.SmsService.SendSmsResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SendSmsResponseBody
        
        ''' <summary>
        ''' It is not marked IsRequired, so a reply without a SendSmsResult element leaves this
        ''' field Nothing instead of throwing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public SendSmsResult As String
        
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SendSmsOneToManyRequest
        
        ''' <summary>
        ''' Serialized as the SendSmsOneToMany element, which pairs one Message string with a whole
        ''' Numbers list.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSmsOneToMany", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.SmsService.SendSmsOneToManyRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SendSmsOneToManyRequestBody
        
        ''' <summary>
        ''' It follows the same ordering rule as SendSmsRequestBody: with no Order, UserName is
        ''' written before the ordered members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public UserName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Password As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Header As String
        
        ''' <summary>
        ''' Written as an ArrayOfString element named Numbers. A Numbers of Nothing is left out
        ''' entirely, while an empty list is written as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Numbers As Selviren.SmsService.ArrayOfString
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Message As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Description As String
        
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SendSmsOneToManyResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSmsOneToManyResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.SmsService.SendSmsOneToManyResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SendSmsOneToManyResponseBody
        
        ''' <summary>
        ''' No DataMember Name is given, so the field name is the element expected in the reply;
        ''' renaming it would leave the field Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public SendSmsOneToManyResult As String
        
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SendSmsOneToOneRequest
        
        ''' <summary>
        ''' Serialized as the SendSmsOneToOne element, which carries both a Numbers list and a
        ''' Messages list.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSmsOneToOne", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.SmsService.SendSmsOneToOneRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SendSmsOneToOneRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public UserName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Password As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Header As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Numbers As Selviren.SmsService.ArrayOfString
        
        ''' <summary>
        ''' Numbers and Messages are written as two separate ArrayOfString elements; nothing in this
        ''' class compares their counts.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Messages As Selviren.SmsService.ArrayOfString
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Description As String
        
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SendSmsOneToOneResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSmsOneToOneResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.SmsService.SendSmsOneToOneResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SendSmsOneToOneResponseBody
        
        ''' <summary>
        ''' Arrives unescaped, so &amp;lt; in the reply becomes &lt; here; any structure inside the
        ''' text is left for the caller to parse.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public SendSmsOneToOneResult As String
        
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetBalanceRequest
        
        ''' <summary>
        ''' Carries only the two credential fields, with UserName first, as in the other request
        ''' bodies.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetBalance", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.SmsService.GetBalanceRequestBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetBalanceRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public UserName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Password As String
        
    End Class
    
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetBalanceResponse
        
        ''' <summary>
        ''' Read from GetBalanceResponse. Unlike the other responses in this file, its result is an
        ''' Integer rather than a string.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetBalanceResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Selviren.SmsService.GetBalanceResponseBody
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetBalanceResponseBody
        
        ''' <summary>
        ''' IsRequired true makes deserialization throw when the reply lacks GetBalanceResult,
        ''' instead of quietly leaving 0. Text that is not an integer also throws.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public GetBalanceResult As Integer
        
    End Class
    
End Namespace
