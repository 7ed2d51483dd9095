' Wraps a remote SOAP lookup service in a WCF client proxy that checks a phone number or a
' person's name and reports the account balance. Unlike the SMS client, every operation takes
' plain parameters and forwards them directly to the channel ClientBase creates, with no request
' or response wrapper to build or unpack. Each call carries the user name and password as
' arguments. The Dt variants return a DataTable instead of a string and add a ReQuery flag that is
' passed through unchanged.
Imports System.ServiceModel

Namespace SorguService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SorguService2SoapClient
        Inherits System.ServiceModel.ClientBase(Of Selviren.SorguService.SorguService2Soap)
        Implements Selviren.SorguService.SorguService2Soap
        
        ''' <summary>
        ''' Offers the same constructor choices as the SMS client: the default configured endpoint,
        ''' a named endpoint, a named endpoint with an overriding address, or binding and address
        ''' given in code.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Makes a single forwarding call and returns the result string exactly as the service
        ''' sends it.
        ''' </summary>
        Public Function CheckNumber(ByVal UserName As String, ByVal Password As String, ByVal Number As String, ByVal Description As String) As String Implements Selviren.SorguService.SorguService2Soap.CheckNumber
            Return MyBase.Channel.CheckNumber(UserName, Password, Number, Description)
        End Function
        
        ''' <summary>
        ''' Returns the reply as a System.Data.DataTable, and what ReQuery changes is decided by the
        ''' service, not here.
        ''' </summary>
        Public Function CheckNumberDt(ByVal UserName As String, ByVal Password As String, ByVal Number As String, ByVal ReQuery As Boolean, ByVal Description As String) As System.Data.DataTable Implements Selviren.SorguService.SorguService2Soap.CheckNumberDt
            Return MyBase.Channel.CheckNumberDt(UserName, Password, Number, ReQuery, Description)
        End Function
        
        Public Function CheckName(ByVal UserName As String, ByVal Password As String, ByVal FirstName As String, ByVal LastName As String, ByVal CityId As Integer, ByVal Type As String, ByVal Ops As String, ByVal Description As String) As String Implements Selviren.SorguService.SorguService2Soap.CheckName
            Return MyBase.Channel.CheckName(UserName, Password, FirstName, LastName, CityId, Type, Ops, Description)
        End Function
        
        ''' <summary>
        ''' Opsx fills the same position that Ops holds in CheckName. CityId is an Integer, so a
        ''' value is always sent, with 0 when the caller gives none.
        ''' </summary>
        Public Function CheckNameDt(ByVal UserName As String, ByVal Password As String, ByVal FirstName As String, ByVal LastName As String, ByVal CityId As Integer, ByVal Type As String, ByVal Opsx As String, ByVal ReQuery As Boolean, ByVal Description As String) As System.Data.DataTable Implements Selviren.SorguService.SorguService2Soap.CheckNameDt
            Return MyBase.Channel.CheckNameDt(UserName, Password, FirstName, LastName, CityId, Type, Opsx, ReQuery, Description)
        End Function
        
        ''' <summary>
        ''' Reads the integer balance from this service's own endpoint, independent of the
        ''' SmsService GetBalance.
        ''' </summary>
        Public Function GetBalance(ByVal UserName As String, ByVal Password As String) As Integer Implements Selviren.SorguService.SorguService2Soap.GetBalance
            Return MyBase.Channel.GetBalance(UserName, Password)
        End Function
    End Class
End Namespace
