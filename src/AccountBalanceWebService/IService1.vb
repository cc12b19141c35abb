' Declares the balance service contract: one request and reply operation, CA_Enquiry, which takes
' a reference string, a Long account and a bank string.
Option Strict On
Option Explicit On


Namespace AccountBalanceWebService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="AccountBalanceWebService.IService1")>  _
    Public Interface IService1
        
        ''' <summary>
        ''' The reply type is this namespace's own MyObject, a separate type from the enquiry record
        ''' despite the shared name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/CA_Enquiry", ReplyAction:="http://tempuri.org/IService1/CA_EnquiryResponse")>  _
        Function CA_Enquiry(ByVal ref_no As String, ByVal ACCOUNT As Long, ByVal bank As String) As BririTec.AccountBalanceWebService.MyObject
        
    End Interface
End Namespace
