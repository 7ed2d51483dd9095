' Declares the WCF contract for calling an SMS SOAP service. Each operation sends one request
' message object and receives one matching response message object.
Option Strict On
Option Explicit On


Namespace SmsService
    
    ''' <summary>
    ''' ConfigurationName must match the contract name in the endpoint configuration, or WCF cannot
    ''' find the endpoint settings for this contract.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SmsService.SmsService2Soap")>  _
    Public Interface SmsService2Soap
        
        ''' <summary>
        ''' A ReplyAction of * lets this operation accept a reply carrying any action header.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SendSms", ReplyAction:="*")>  _
        Function SendSms(ByVal request As SendSmsRequest) As SendSmsResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SendSmsOneToMany", ReplyAction:="*")>  _
        Function SendSmsOneToMany(ByVal request As SendSmsOneToManyRequest) As SendSmsOneToManyResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SendSmsOneToOne", ReplyAction:="*")>  _
        Function SendSmsOneToOne(ByVal request As SendSmsOneToOneRequest) As SendSmsOneToOneResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetBalance", ReplyAction:="*")>  _
        Function GetBalance(ByVal request As GetBalanceRequest) As GetBalanceResponse
    End Interface
    
End Namespace
