' Tests of clsFENSANORServiceConnector's three jobs as a caller runs them: the stand-in bank
' services are hosted in this process at the addresses of src/app.config for the whole class.
Public Class BankServicesHost
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates this fixture once, before the first test of ConnectorTests, and calls Dispose
    ''' after the last, so the host listens for the whole class. StartHost takes its endpoint
    ''' addresses from configuration.
    ''' </summary>
    Private ReadOnly objHost As ServiceModel.ServiceHost = BankServices.Program.StartHost()

    Public Sub Dispose() Implements IDisposable.Dispose
        objHost.Close()
    End Sub
End Class

''' <summary>
''' One BankServicesHost serves every test here, so balances that the stub changes in memory carry
''' over from test to test. That is why the transfer tests read balances first and assert
''' differences rather than fixed amounts.
''' </summary>
Public Class ConnectorTests
    Implements IClassFixture(Of BankServicesHost)

    ''' <summary>
    ''' xUnit builds a new ConnectorTests for each test, so each test gets a connector of its own.
    ''' </summary>
    Private ReadOnly objConnector As New clsFENSANORServiceConnector

    ''' <summary>
    ''' The connector takes an XmlDocument, so the literal is written to text and parsed again.
    ''' </summary>
    Private Shared Function ToRequest(ByVal xRequest As XElement) As XmlDocument
        Dim xmlRequest As New XmlDocument
        xmlRequest.LoadXml(xRequest.ToString())
        Return xmlRequest
    End Function

    ''' <summary>
    ''' Always asks with bank BRT001, because the stub answers only when the bank matches the
    ''' account's. The text of AccountBalance is parsed with the invariant culture, so "800.00"
    ''' reads as 800.00 whatever the machine's decimal separator is.
    ''' </summary>
    Private Function Balance(ByVal strAccount As String) As Decimal
        Dim strReply As String = objConnector.getAccountBalance(ToRequest(<Request><ReferenceNumber>B</ReferenceNumber><AccountNumber><%= strAccount %></AccountNumber><BankCode>BRT001</BankCode></Request>))
        Return Decimal.Parse(XElement.Parse(strReply).<AccountBalance>.Value, Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Every request built here carries reference T1, currency INR and commission 10. Passing
    ''' Nothing for strReconReference embeds Nothing, which adds no child, so ReconReference is left
    ''' out entirely and not sent empty.
    ''' </summary>
    Private Shared Function Transfer(ByVal strDebit As String, ByVal strCredit As String, ByVal strAmount As String, ByVal strReconReference As String) As XmlDocument
        Return ToRequest(<Request><ReferenceNumber>T1</ReferenceNumber><TrancationType>FT</TrancationType><DebitAccNo><%= strDebit %></DebitAccNo><CreditAccNo><%= strCredit %></CreditAccNo>
                             <Currency>INR</Currency><Narration>Test</Narration><TransactionAmt><%= strAmount %></TransactionAmt><CommisionAmt>10</CommisionAmt>
                             <%= If(strReconReference Is Nothing, Nothing, <ReconReference><%= strReconReference %></ReconReference>) %></Request>)
    End Function

    ''' <summary>
    ''' Gives an empty array before any log exists, so a count taken at that point is 0 and not an
    ''' error.
    ''' </summary>
    Private Shared Function LogLines() As String()
        Dim strLog As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ErrorLog.txt")
        Return If(IO.File.Exists(strLog), IO.File.ReadAllLines(strLog), New String() {})
    End Function

    <Fact>
    Public Sub Balance_OfKnownAccount_ReturnsItsEightFields()
        Dim strReply As String = objConnector.getAccountBalance(ToRequest(<Request><ReferenceNumber>R1</ReferenceNumber><AccountNumber>200300400</AccountNumber><BankCode>BRT002</BankCode></Request>))

        ' The whole reply is compared as one string, so this also fixes the element order, the
        ' element names and the balance text exactly as the stub stores it.
        Assert.Equal("<XML><AccountName>John Carter</AccountName><AccountNumber>200300400</AccountNumber><AccountType>SAVINGS</AccountType><AccountStatus>DORMANT</AccountStatus>" &
                     "<AccountBalance>800.00</AccountBalance><Currency>USD</Currency><ErrorCode>00</ErrorCode><ErrorDescription>Success</ErrorDescription></XML>", strReply)
    End Sub

    <Fact>
    Public Sub Balance_OfUnknownAccount_ComesBackInErrorFields()
        ' 999999 matches no account, so the stub fills only err_code and err_desc, and the other
        ' fields come back as empty elements.
        Dim xReply As XElement = XElement.Parse(objConnector.getAccountBalance(ToRequest(<Request><ReferenceNumber>R2</ReferenceNumber><AccountNumber>999999</AccountNumber><BankCode>BRT001</BankCode></Request>)))

        Assert.Equal("01", xReply.<ErrorCode>.Value)
        Assert.Equal("Account 999999 not found at bank BRT001", xReply.<ErrorDescription>.Value)
        Assert.Equal("", xReply.<AccountName>.Value)
    End Sub

    <Fact>
    Public Sub Enquiry_ReturnsCustomerRecord_AndLogsEachStage()
        Dim intLogged As Integer = LogLines().Length

        Dim xReply As XElement = XElement.Parse(objConnector.getAccountEnquiry(ToRequest(<Request><ReferenceNumber>E1</ReferenceNumber><AccountNumber>100200301</AccountNumber></Request>)))

        ' 48 counts every child element of the reply, so any field added to or removed from the
        ' reply's shape breaks this line.
        Assert.Equal(48, xReply.Elements().Count())
        Assert.Equal("100200301", xReply.<account>.Value)
        Assert.Equal("C100201", xReply.<cif>.Value)
        Assert.Equal("Ravi", xReply.<firstname>.Value)
        Assert.Equal("Menon", xReply.<lname>.Value)
        Assert.Equal("Kochi", xReply.<city>.Value)
        Assert.Equal("SUCCESS", xReply.<Status>.Value)
        ' Skip(intLogged) keeps only the lines written during this call. This relies on xUnit
        ' running the tests of one class one after another.
        Dim strStages As String() = LogLines().Skip(intLogged).ToArray()
        Assert.Equal(5, strStages.Length)
        Assert.EndsWith("getAccountEnquiry: Inside.", strStages(0))
        Assert.EndsWith("getAccountEnquiry: XML child nodes created.", strStages(4))
    End Sub

    <Fact>
    Public Sub Enquiry_ThatFails_LogsTheErrorAndRethrows()
        ' "12A4" is not a number, and the test expects the resulting InvalidCastException to reach
        ' the caller only after it has been logged.
        Assert.Throws(Of InvalidCastException)(Function() objConnector.getAccountEnquiry(ToRequest(<Request><ReferenceNumber>E2</ReferenceNumber><AccountNumber>12A4</AccountNumber></Request>)))

        Dim strLast As String = LogLines().Last()
        Assert.Contains("Error - getAccountEnquiry : ", strLast)
        Assert.Contains("System.InvalidCastException", strLast)
    End Sub

    <Fact>
    Public Sub Transfer_PostsAndMovesBothBalances()
        Dim decDebit As Decimal = Balance("100200300")
        Dim decCredit As Decimal = Balance("100200302")

        ' 1000.5 must be refused with BririTecException before anything is posted. Then only the
        ' second call moves money: the debit side falls by 1000 plus commission 10, which is 1010,
        ' and the credit side rises by 1000.
        Assert.Throws(Of BririTecException)(Function() objConnector.getAccountBalanceTransfer(Transfer("100200300", "100200302", "1000.5", "RC0")))
        Assert.Equal("SUCCESS: T1 posted", objConnector.getAccountBalanceTransfer(Transfer("100200300", "100200302", "1000", "RC1")))

        Assert.Equal(decDebit - 1010, Balance("100200300"))
        Assert.Equal(decCredit + 1000, Balance("100200302"))
    End Sub

    <Fact>
    Public Sub Transfer_RefusedForTooSmallBalance_LeavesBothBalances()
        Dim decDebit As Decimal = Balance("100200301")
        Dim decCredit As Decimal = Balance("100200300")

        ' Per the test, 100200301 holds less than 1010. The stub therefore returns FAILED before
        ' it changes either balance, and the connector passes that text through unchanged.
        Assert.Equal("FAILED: T1 insufficient balance in 100200301", objConnector.getAccountBalanceTransfer(Transfer("100200301", "100200300", "1000", "RC2")))

        Assert.Equal(decDebit, Balance("100200301"))
        Assert.Equal(decCredit, Balance("100200300"))
    End Sub

    <Fact>
    Public Sub MissingTagOrNonNumericNumber_Throws()
        ' This request has no BankCode element. The next one has a letter O in its account number,
        ' the third leaves out ReconReference, and the last sends "ten" as the amount.
        Assert.Throws(Of NullReferenceException)(Function() objConnector.getAccountBalance(ToRequest(<Request><ReferenceNumber>R3</ReferenceNumber><AccountNumber>100200300</AccountNumber></Request>)))
        Assert.Throws(Of InvalidCastException)(Function() objConnector.getAccountBalance(ToRequest(<Request><ReferenceNumber>R4</ReferenceNumber><AccountNumber>1002O0300</AccountNumber><BankCode>BRT001</BankCode></Request>)))
        Assert.Throws(Of NullReferenceException)(Function() objConnector.getAccountBalanceTransfer(Transfer("100200300", "100200302", "1000", Nothing)))
        Assert.Throws(Of InvalidCastException)(Function() objConnector.getAccountBalanceTransfer(Transfer("100200300", "100200302", "ten", "RC3")))
    End Sub

End Class
