Option Strict On
Option Explicit On


Namespace SorguService
    
    ''' <summary>
    ''' WCF client contract of the 118 lookup service. The Dt operations return an ASMX DataTable
    ''' (schema and diffgram), which only the XmlSerializer reads, so every operation uses it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SorguService.SorguService2Soap")>  _
    Public Interface SorguService2Soap
        
        ''' <summary>
        ''' Action must equal the SOAPAction the service expects, and ReplyAction "*" accepts a
        ''' reply with any action. With SupportFaults, a SOAP fault from the service is raised as a
        ''' FaultException.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CheckNumber", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CheckNumber(ByVal UserName As String, ByVal Password As String, ByVal Number As String, ByVal Description As String) As String
        
        ''' <summary>
        ''' Takes the same inputs as CheckNumber plus ReQuery, but the reply is read into a
        ''' System.Data.DataTable instead of a string.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CheckNumberDt", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CheckNumberDt(ByVal UserName As String, ByVal Password As String, ByVal Number As String, ByVal ReQuery As Boolean, ByVal Description As String) As System.Data.DataTable
        
        ''' <summary>
        ''' CityId is sent as an XML integer, while Type and Ops are passed through as plain
        ''' strings.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CheckName", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CheckName(ByVal UserName As String, ByVal Password As String, ByVal FirstName As String, ByVal LastName As String, ByVal CityId As Integer, ByVal Type As String, ByVal Ops As String, ByVal Description As String) As String
        
        ''' <summary>
        ''' Adds ReQuery to the CheckName inputs and returns a DataTable. The parameter order sets
        ''' the order of the elements in the request, so reordering the parameters changes the
        ''' message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CheckNameDt", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CheckNameDt(ByVal UserName As String, ByVal Password As String, ByVal FirstName As String, ByVal LastName As String, ByVal CityId As Integer, ByVal Type As String, ByVal Ops As String, ByVal ReQuery As Boolean, ByVal Description As String) As System.Data.DataTable
        
        ''' <summary>
        ''' The reply must parse as an integer; a non-numeric value makes the XmlSerializer throw.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetBalance", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetBalance(ByVal UserName As String, ByVal Password As String) As Integer
    End Interface
    
End Namespace
