' Declares the contract behind the transfer Service1Client: Posting_TXN takes nine positional
' arguments, two of them Integer amounts, and returns one string.
Option Strict On
Option Explicit On


Namespace MoneyTransferWebService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="MoneyTransferWebService.IService1")>  _
    Public Interface IService1
        
        ''' <summary>
        ''' Action and ReplyAction must match the service's operation exactly, or the request is not
        ''' dispatched to Posting_TXN and the reply is not accepted.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/Posting_TXN", ReplyAction:="http://tempuri.org/IService1/Posting_TXNResponse")>  _
        Function Posting_TXN(ByVal reference As String, ByVal txn_type As String, ByVal acc_d As String, ByVal acc_c As String, ByVal curr As String, ByVal narration As String, ByVal txn_amnt As Integer, ByVal comm_amnt As Integer, ByVal recon_ref As String) As String
        
    End Interface
End Namespace
