' Part of the stand-in bank services: the three operations, answered from the accounts of
' accounts.xml, which stay in memory for as long as the program runs.
Public Class BankService
    Implements BririTec.AccountBalanceWebService.IService1, BririTec.AccountEnquiryWebService.IService1, BririTec.MoneyTransferWebService.IService1

    Private Shared ReadOnly xAccounts As XElement = XElement.Load(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "accounts.xml"))

    Private Shared Function FindAccount(ByVal strNumber As String) As XElement
        Return xAccounts.Elements("Account").FirstOrDefault(Function(x) x.@number = strNumber)
    End Function

    Private Shared Property Balance(ByVal xAccount As XElement) As Decimal
        Get
            Return Decimal.Parse(xAccount.@balance, CultureInfo.InvariantCulture)
        End Get
        Set(ByVal value As Decimal)
            xAccount.@balance = value.ToString("0.00", CultureInfo.InvariantCulture)
        End Set
    End Property

    Public Function CA_Enquiry(ByVal ref_no As String, ByVal ACCOUNT As Long, ByVal bank As String) As BririTec.AccountBalanceWebService.MyObject Implements BririTec.AccountBalanceWebService.IService1.CA_Enquiry
        Dim objReply As New BririTec.AccountBalanceWebService.MyObject With {.account = CStr(ACCOUNT), .CADATA = New BririTec.AccountBalanceWebService.CA}
        SyncLock xAccounts
            Dim xAccount As XElement = FindAccount(CStr(ACCOUNT))
            If xAccount Is Nothing OrElse xAccount.@bank <> bank Then
                objReply.CADATA.err_code = "01"
                objReply.CADATA.err_desc = "Account " & ACCOUNT & " not found at bank " & bank
                Return objReply
            End If
            With objReply.CADATA
                .ACC_NUMBER = xAccount.@number
                .ACC_NAME = xAccount.@name
                .ACC_TYPE = xAccount.@type
                .AccountStatus = xAccount.@status
                .Avlbal = xAccount.@balance
                .Currency = xAccount.@currency
                .err_code = "00"
                .err_desc = "Success"
            End With
        End SyncLock
        Return objReply
    End Function

    Public Function CustomerEnquir(ByVal LS_RRN As String, ByVal ACCOUNT_NO As Long) As BririTec.AccountEnquiryWebService.MyObject Implements BririTec.AccountEnquiryWebService.IService1.CustomerEnquir
        Dim objReply As New BririTec.AccountEnquiryWebService.MyObject With {.account = CStr(ACCOUNT_NO), .DateTime = Now.ToString("yyyy-MM-dd HH:mm:ss")}
        SyncLock xAccounts
            Dim xAccount As XElement = FindAccount(CStr(ACCOUNT_NO))
            If xAccount Is Nothing Then
                objReply.error = "Account " & ACCOUNT_NO & " not found"
                objReply.Status = "FAILED"
                Return objReply
            End If
            For Each xField As XAttribute In xAccount.Element("Customer").Attributes()
                CallByName(objReply, xField.Name.LocalName, CallType.Let, xField.Value)
            Next
        End SyncLock
        objReply.error = ""
        objReply.Status = "SUCCESS"
        Return objReply
    End Function

    Public Function Posting_TXN(ByVal reference As String, ByVal txn_type As String, ByVal acc_d As String, ByVal acc_c As String, ByVal curr As String, ByVal narration As String, ByVal txn_amnt As Integer, ByVal comm_amnt As Integer, ByVal recon_ref As String) As String Implements BririTec.MoneyTransferWebService.IService1.Posting_TXN
        SyncLock xAccounts
            Dim xDebit As XElement = FindAccount(acc_d)
            Dim xCredit As XElement = FindAccount(acc_c)
            If xDebit Is Nothing OrElse xCredit Is Nothing Then Return "FAILED: " & reference & " unknown account"
            If xDebit.@currency <> curr OrElse xCredit.@currency <> curr Then Return "FAILED: " & reference & " currency " & curr & " is not both accounts' currency"
            If Balance(xDebit) < txn_amnt + comm_amnt Then Return "FAILED: " & reference & " insufficient balance in " & acc_d
            Balance(xDebit) -= txn_amnt + comm_amnt
            Balance(xCredit) += txn_amnt
            Return "SUCCESS: " & reference & " posted"
        End SyncLock
    End Function

End Class
