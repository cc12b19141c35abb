' Declares the contract behind the enquiry Service1Client: CustomerEnquir sends LS_RRN and a Long
' account number and receives the MyObject customer record.
Option Strict On
Option Explicit On


Namespace AccountEnquiryWebService
    
    ''' <summary>
    ''' Configuration endpoints refer to this contract by its ConfigurationName, which the
    ''' parameterless client constructor looks up.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="AccountEnquiryWebService.IService1")>  _
    Public Interface IService1
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/CustomerEnquir", ReplyAction:="http://tempuri.org/IService1/CustomerEnquirResponse")>  _
        Function CustomerEnquir(ByVal LS_RRN As String, ByVal ACCOUNT_NO As Long) As BririTec.AccountEnquiryWebService.MyObject
        
    End Interface
End Namespace
