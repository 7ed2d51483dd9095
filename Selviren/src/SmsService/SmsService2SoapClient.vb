' Wraps a remote SMS-sending SOAP service in a WCF client proxy, covering three kinds of send (one
' recipient, one message to many numbers, and a separate message per number) plus a balance
' lookup. Each operation has two overloads. One hands a request wrapper straight to the channel
' ClientBase opens. The other copies its arguments into a new request body, routes it through the
' first overload via the interface, and returns the single result field. Credentials travel as
' fields of every request body, not through the client's credential settings, and the endpoint and
' binding are fixed when an instance is constructed.
Imports System.ServiceModel

Namespace SmsService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SmsService2SoapClient
        Inherits System.ServiceModel.ClientBase(Of Selviren.SmsService.SmsService2Soap)
        Implements Selviren.SmsService.SmsService2Soap
        
        ''' <summary>
        ''' Takes the binding and address from the single endpoint configured for this contract in
        ''' the application configuration, and ClientBase raises an error when none or more than one
        ''' matches.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the named endpoint's configured binding but replaces its address with the given
        ''' URI string, so the same settings can point at another server.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code, so no endpoint is looked up in configuration.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' This is the message-level overload, hidden from IntelliSense as advanced. It passes the
        ''' whole request wrapper to the channel, which ClientBase opens on first use.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SendSms(ByVal request As Selviren.SmsService.SendSmsRequest) As Selviren.SmsService.SendSmsResponse Implements Selviren.SmsService.SmsService2Soap.SendSms
            Return MyBase.Channel.SendSms(request)
        End Function
        
        ''' <summary>
        ''' Copies the six strings into a fresh request body, sends it through the message-level
        ''' overload, and returns the service's string result unchanged. No argument is checked
        ''' here, so Nothing values are passed on as they are.
        ''' </summary>
        Public Function SendSms(ByVal UserName As String, ByVal Password As String, ByVal Header As String, ByVal Number As String, ByVal Message As String, ByVal Description As String) As String
            Dim inValue As Selviren.SmsService.SendSmsRequest = New Selviren.SmsService.SendSmsRequest()
            inValue.Body = New Selviren.SmsService.SendSmsRequestBody()
            inValue.Body.UserName = UserName
            inValue.Body.Password = Password
            inValue.Body.Header = Header
            inValue.Body.Number = Number
            inValue.Body.Message = Message
            inValue.Body.Description = Description
            ' The cast makes the call go through the contract interface, which lands in the
            ' message-level overload above and so on the same Channel path.
            Dim retVal As Selviren.SmsService.SendSmsResponse = CType(Me,Selviren.SmsService.SmsService2Soap).SendSms(inValue)
            ' Reads the result from the response body, so the reply is expected to carry one.
            Return retVal.Body.SendSmsResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SendSmsOneToMany(ByVal request As Selviren.SmsService.SendSmsOneToManyRequest) As Selviren.SmsService.SendSmsOneToManyResponse Implements Selviren.SmsService.SmsService2Soap.SendSmsOneToMany
            Return MyBase.Channel.SendSmsOneToMany(request)
        End Function
        
        ''' <summary>
        ''' Follows the same wrapping pattern as SendSms, except that Numbers is an ArrayOfString,
        ''' so one Message goes to several numbers in a single call.
        ''' </summary>
        Public Function SendSmsOneToMany(ByVal UserName As String, ByVal Password As String, ByVal Header As String, ByVal Numbers As Selviren.SmsService.ArrayOfString, ByVal Message As String, ByVal Description As String) As String
            Dim inValue As Selviren.SmsService.SendSmsOneToManyRequest = New Selviren.SmsService.SendSmsOneToManyRequest()
            inValue.Body = New Selviren.SmsService.SendSmsOneToManyRequestBody()
            inValue.Body.UserName = UserName
            inValue.Body.Password = Password
            inValue.Body.Header = Header
            inValue.Body.Numbers = Numbers
            inValue.Body.Message = Message
            inValue.Body.Description = Description
            Dim retVal As Selviren.SmsService.SendSmsOneToManyResponse = CType(Me,Selviren.SmsService.SmsService2Soap).SendSmsOneToMany(inValue)
            Return retVal.Body.SendSmsOneToManyResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SendSmsOneToOne(ByVal request As Selviren.SmsService.SendSmsOneToOneRequest) As Selviren.SmsService.SendSmsOneToOneResponse Implements Selviren.SmsService.SmsService2Soap.SendSmsOneToOne
            Return MyBase.Channel.SendSmsOneToOne(request)
        End Function
        
        ''' <summary>
        ''' Numbers and Messages are sent as two separate lists, and this code neither pairs them
        ''' nor compares their lengths, leaving that to the service.
        ''' </summary>
        Public Function SendSmsOneToOne(ByVal UserName As String, ByVal Password As String, ByVal Header As String, ByVal Numbers As Selviren.SmsService.ArrayOfString, ByVal Messages As Selviren.SmsService.ArrayOfString, ByVal Description As String) As String
            Dim inValue As Selviren.SmsService.SendSmsOneToOneRequest = New Selviren.SmsService.SendSmsOneToOneRequest()
            inValue.Body = New Selviren.SmsService.SendSmsOneToOneRequestBody()
            inValue.Body.UserName = UserName
            inValue.Body.Password = Password
            inValue.Body.Header = Header
            inValue.Body.Numbers = Numbers
            inValue.Body.Messages = Messages
            inValue.Body.Description = Description
            Dim retVal As Selviren.SmsService.SendSmsOneToOneResponse = CType(Me,Selviren.SmsService.SmsService2Soap).SendSmsOneToOne(inValue)
            Return retVal.Body.SendSmsOneToOneResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetBalance(ByVal request As Selviren.SmsService.GetBalanceRequest) As Selviren.SmsService.GetBalanceResponse Implements Selviren.SmsService.SmsService2Soap.GetBalance
            Return MyBase.Channel.GetBalance(request)
        End Function
        
        ''' <summary>
        ''' Returns the integer balance field of this SMS endpoint. It is unrelated to
        ''' SorguService's GetBalance, which calls a different contract and endpoint.
        ''' </summary>
        Public Function GetBalance(ByVal UserName As String, ByVal Password As String) As Integer
            Dim inValue As Selviren.SmsService.GetBalanceRequest = New Selviren.SmsService.GetBalanceRequest()
            inValue.Body = New Selviren.SmsService.GetBalanceRequestBody()
            inValue.Body.UserName = UserName
            inValue.Body.Password = Password
            Dim retVal As Selviren.SmsService.GetBalanceResponse = CType(Me,Selviren.SmsService.SmsService2Soap).GetBalance(inValue)
            Return retVal.Body.GetBalanceResult
        End Function
    End Class
End Namespace
