' Turns an incoming XML request into calls on three bank web service clients and returns the
' answers as strings. Each public method takes the fields it needs from the request by tag name
' and converts the account number or amounts to numbers. It then calls its service once. The
' transfer returns the service's string as is; the two enquiries copy the response fields through
' AddXMLNode into a new document under a root element named XML. Every call creates its own client
' and output document, so no state carries over between calls and they may come in any order.
Imports System.Xml
Imports CommonLib
Imports BririTec.AccountBalanceWebService
Imports BririTec.MoneyTransferWebService
Imports BririTec.AccountEnquiryWebService

Public Class clsFENSANORServiceConnector

    ''' <summary>
    ''' Get the account balance
    ''' </summary>
    ''' <param name="xmlRequestDoc">Input XML contains the ReferenceNumber, AcctNo. and BankCode</param>
    ''' <returns>Returns the account balance</returns>
    Public Function getAccountBalance(ByVal xmlRequestDoc As XmlDocument) As String
        ' A new client is built on each call, so nothing from an earlier request is reused.
        Dim objAccountBalanceRequest As New BririTec.AccountBalanceWebService.Service1Client
        Dim objAccountBalanceResponse As New BririTec.AccountBalanceWebService.MyObject

        Try

            ' GetElementsByTagName matches names case-sensitively at any depth, and (0) takes the
            ' first match, so a duplicated tag uses its first value. A missing tag yields Nothing,
            ' and reading InnerText then throws NullReferenceException. CLng throws
            ' InvalidCastException for non-numeric text such as "12A4" and OverflowException
            ' beyond the Long range. Leading zeros are lost: "00123" is sent as 123.
            objAccountBalanceResponse = objAccountBalanceRequest.CA_Enquiry(xmlRequestDoc.GetElementsByTagName("ReferenceNumber")(0).InnerText, CLng(xmlRequestDoc.GetElementsByTagName("AccountNumber")(0).InnerText), xmlRequestDoc.GetElementsByTagName("BankCode")(0).InnerText)

            Dim xmlnodeHead As XmlElement
            Dim xmlDoc As New XmlDocument
            ' The output is one root element with one child per answer field, each holding its
            ' value as text, e.g. <XML><AccountName>…</AccountName>…</XML>.
            xmlnodeHead = xmlDoc.CreateElement("XML")
            xmlDoc.AppendChild(xmlnodeHead)

            ' If the reply carries no CA object, reading CADATA gives Nothing and this line
            ' throws. The eight children appear in the output in the order of these calls.
            AddXMLNode(xmlDoc, xmlnodeHead, "AccountName", objAccountBalanceResponse.CADATA.ACC_NAME)
            AddXMLNode(xmlDoc, xmlnodeHead, "AccountNumber", objAccountBalanceResponse.CADATA.ACC_NUMBER)
            AddXMLNode(xmlDoc, xmlnodeHead, "AccountType", objAccountBalanceResponse.CADATA.ACC_TYPE)
            AddXMLNode(xmlDoc, xmlnodeHead, "AccountStatus", objAccountBalanceResponse.CADATA.AccountStatus)
            AddXMLNode(xmlDoc, xmlnodeHead, "AccountBalance", objAccountBalanceResponse.CADATA.Avlbal)
            AddXMLNode(xmlDoc, xmlnodeHead, "Currency", objAccountBalanceResponse.CADATA.Currency)
            ' Service-side errors arrive as data rather than exceptions: err_code and err_desc are
            ' copied like any other field, and this method never inspects them.
            AddXMLNode(xmlDoc, xmlnodeHead, "ErrorCode", objAccountBalanceResponse.CADATA.err_code)
            AddXMLNode(xmlDoc, xmlnodeHead, "ErrorDescription", objAccountBalanceResponse.CADATA.err_desc)

            ' No XML declaration node was added, so the returned string starts directly with the
            ' root element.
            Return xmlDoc.InnerXml

        Catch ex As Exception
            ' Any failure, from a missing request tag to a service fault, reaches the caller as an
            ' exception, and no partial XML is returned.
            Throw ex
        Finally
            CloseClient(objAccountBalanceRequest)
        End Try

    End Function

    ''' <summary>
    ''' Tansfer the amount
    ''' </summary>
    ''' <param name="xmlRequestDoc">
    ''' 1. ReferenceNumber
    ''' 2. TrancationType
    ''' 3. DebitAccNo
    ''' 4. CreditAccNo
    ''' 5. Currency
    ''' 6. Narration
    ''' 7. TransactionAmt
    ''' 8 CommisionAmt
    ''' 9. ReconReference</param>
    Public Function getAccountBalanceTransfer(ByVal xmlRequestDoc As XmlDocument) As String

        ' Arguments are passed by position. Swapping DebitAccNo and CreditAccNo would still
        ' compile, because both are strings, but would reverse the direction of the transfer.
        Dim objAccountBlnceTransferRequest As New BririTec.MoneyTransferWebService.Service1Client
        Try
            ' Tags must be spelled exactly as read here, including TrancationType and
            ' CommisionAmt, because lookup is literal and case-sensitive. The two amounts go
            ' through WholeAmount, so non-numeric text throws InvalidCastException, text beyond the
            ' Int32 range throws OverflowException, and text with a fractional part throws
            ' BririTecException, as the service takes whole amounts only.
            Dim sStatus As String = objAccountBlnceTransferRequest.Posting_TXN(xmlRequestDoc.GetElementsByTagName("ReferenceNumber")(0).InnerText, _
                                                                               xmlRequestDoc.GetElementsByTagName("TrancationType")(0).InnerText, _
                                                                               xmlRequestDoc.GetElementsByTagName("DebitAccNo")(0).InnerText, _
                                                                               xmlRequestDoc.GetElementsByTagName("CreditAccNo")(0).InnerText, _
                                                                               xmlRequestDoc.GetElementsByTagName("Currency")(0).InnerText, _
                                                                               xmlRequestDoc.GetElementsByTagName("Narration")(0).InnerText, _
                                                                               WholeAmount(xmlRequestDoc.GetElementsByTagName("TransactionAmt")(0).InnerText), _
                                                                               WholeAmount(xmlRequestDoc.GetElementsByTagName("CommisionAmt")(0).InnerText), _
                                                                               xmlRequestDoc.GetElementsByTagName("ReconReference")(0).InnerText)

            ' The service's status string is handed back unchanged, not wrapped in XML as the two
            ' enquiry methods do.
            Return sStatus
        Catch ex As Exception
            'Throw exception back tp caller
            Throw ex
        Finally
            CloseClient(objAccountBlnceTransferRequest)
        End Try

    End Function

    ''' <summary>
    ''' GetAccountEnquiry: Get the Account holder details (Customer ID, Name, Address, Email etc..)
    ''' </summary>
    ''' <param name="xmlRequestDoc">ReferenceNumber and AcctNo.</param>
    Public Function getAccountEnquiry(ByVal xmlRequestDoc As XmlDocument) As String

        ' Each stage writes a log line with the six other arguments empty, so the last line logged
        ' before a failure shows how far the call got.
        clsWriteErrorLog.WriteLogFilethrd("getAccountEnquiry: Inside.", "", "", "", "", "", "")

        Dim objAccountEnquiryRequest As New BririTec.AccountEnquiryWebService.Service1Client
        Dim objAccountEnquiryResponse As New BririTec.AccountEnquiryWebService.MyObject
        clsWriteErrorLog.WriteLogFilethrd("getAccountEnquiry: AccountEnquiryWebService.Service1Client instace created.", "", "", "", "", "", "")

        Try

            ' Only ReferenceNumber and AccountNumber are read; a BankCode tag in the request plays
            ' no part here. Lookup and CLng behave as in getAccountBalance.
            objAccountEnquiryResponse = objAccountEnquiryRequest.CustomerEnquir(xmlRequestDoc.GetElementsByTagName("ReferenceNumber")(0).InnerText, CLng(xmlRequestDoc.GetElementsByTagName("AccountNumber")(0).InnerText))

            clsWriteErrorLog.WriteLogFilethrd("getAccountEnquiry: objAccountEnquiryRequest.CustomerEnquir response fected.", "", "", "", "", "", "")

            Dim xmlNodeHead As XmlElement

            Dim xmlDoc As New XmlDocument
            xmlNodeHead = xmlDoc.CreateElement("XML")
            xmlDoc.AppendChild(xmlNodeHead)

            clsWriteErrorLog.WriteLogFilethrd("getAccountEnquiry: XML head node created.", "", "", "", "", "", "")

            ' Each child is named exactly like its response property, mixed case included, so
            ' callers must read names such as "firstname" and "COUNTRY" as spelled.
            AddXMLNode(xmlDoc, xmlNodeHead, "account", objAccountEnquiryResponse.account)
            AddXMLNode(xmlDoc, xmlNodeHead, "address1", objAccountEnquiryResponse.address1)
            AddXMLNode(xmlDoc, xmlNodeHead, "address2", objAccountEnquiryResponse.address2)
            AddXMLNode(xmlDoc, xmlNodeHead, "address3", objAccountEnquiryResponse.address3)
            AddXMLNode(xmlDoc, xmlNodeHead, "cif", objAccountEnquiryResponse.cif)
            AddXMLNode(xmlDoc, xmlNodeHead, "city", objAccountEnquiryResponse.city)
            AddXMLNode(xmlDoc, xmlNodeHead, "COUNTRY", objAccountEnquiryResponse.COUNTRY)
            AddXMLNode(xmlDoc, xmlNodeHead, "CUSTOMER_TYPE", objAccountEnquiryResponse.CUSTOMER_TYPE)
            AddXMLNode(xmlDoc, xmlNodeHead, "DateTime", objAccountEnquiryResponse.DateTime)
            AddXMLNode(xmlDoc, xmlNodeHead, "district", objAccountEnquiryResponse.district)
            AddXMLNode(xmlDoc, xmlNodeHead, "dob", objAccountEnquiryResponse.dob)
            AddXMLNode(xmlDoc, xmlNodeHead, "DOM_COUNTRY", objAccountEnquiryResponse.DOM_COUNTRY)
            AddXMLNode(xmlDoc, xmlNodeHead, "email", objAccountEnquiryResponse.email)
            ' error and Status are copied as plain fields. This method does not check them, so
            ' judging the outcome is left to the caller.
            AddXMLNode(xmlDoc, xmlNodeHead, "error", objAccountEnquiryResponse.error)
            AddXMLNode(xmlDoc, xmlNodeHead, "FATHER_NAME", objAccountEnquiryResponse.FATHER_NAME)
            AddXMLNode(xmlDoc, xmlNodeHead, "firstname", objAccountEnquiryResponse.firstname)
            AddXMLNode(xmlDoc, xmlNodeHead, "GENDER_CODE", objAccountEnquiryResponse.GENDER_CODE)
            AddXMLNode(xmlDoc, xmlNodeHead, "HOME_BRANCH", objAccountEnquiryResponse.HOME_BRANCH)
            AddXMLNode(xmlDoc, xmlNodeHead, "idissued_date", objAccountEnquiryResponse.idissued_date)
            AddXMLNode(xmlDoc, xmlNodeHead, "idissuedat", objAccountEnquiryResponse.idissuedat)
            AddXMLNode(xmlDoc, xmlNodeHead, "idnum", objAccountEnquiryResponse.idnum)
            AddXMLNode(xmlDoc, xmlNodeHead, "idtype", objAccountEnquiryResponse.idtype)
            AddXMLNode(xmlDoc, xmlNodeHead, "landnum", objAccountEnquiryResponse.landnum)
            AddXMLNode(xmlDoc, xmlNodeHead, "lname", objAccountEnquiryResponse.lname)
            AddXMLNode(xmlDoc, xmlNodeHead, "MARITAL_STATUS", objAccountEnquiryResponse.MARITAL_STATUS)
            AddXMLNode(xmlDoc, xmlNodeHead, "midname", objAccountEnquiryResponse.midname)
            AddXMLNode(xmlDoc, xmlNodeHead, "mobnum", objAccountEnquiryResponse.mobnum)
            AddXMLNode(xmlDoc, xmlNodeHead, "MOTHER_NAME", objAccountEnquiryResponse.MOTHER_NAME)
            AddXMLNode(xmlDoc, xmlNodeHead, "NATIONALITY", objAccountEnquiryResponse.NATIONALITY)
            AddXMLNode(xmlDoc, xmlNodeHead, "NPA_NON_TRADE", objAccountEnquiryResponse.NPA_NON_TRADE)
            AddXMLNode(xmlDoc, xmlNodeHead, "NPA_TRADE", objAccountEnquiryResponse.NPA_TRADE)
            AddXMLNode(xmlDoc, xmlNodeHead, "pannum", objAccountEnquiryResponse.pannum)
            AddXMLNode(xmlDoc, xmlNodeHead, "PHONE_BUSINESS", objAccountEnquiryResponse.PHONE_BUSINESS)
            AddXMLNode(xmlDoc, xmlNodeHead, "pincode", objAccountEnquiryResponse.pincode)
            AddXMLNode(xmlDoc, xmlNodeHead, "relativeindi", objAccountEnquiryResponse.relativeindi)
            AddXMLNode(xmlDoc, xmlNodeHead, "relativename", objAccountEnquiryResponse.relativename)
            AddXMLNode(xmlDoc, xmlNodeHead, "RESIDENTIAL_STATUS", objAccountEnquiryResponse.RESIDENTIAL_STATUS)
            AddXMLNode(xmlDoc, xmlNodeHead, "salutation", objAccountEnquiryResponse.salutation)
            AddXMLNode(xmlDoc, xmlNodeHead, "state", objAccountEnquiryResponse.state)
            AddXMLNode(xmlDoc, xmlNodeHead, "Status", objAccountEnquiryResponse.Status)
            AddXMLNode(xmlDoc, xmlNodeHead, "subdist", objAccountEnquiryResponse.subdist)
            AddXMLNode(xmlDoc, xmlNodeHead, "TITLE_CODE", objAccountEnquiryResponse.TITLE_CODE)
            AddXMLNode(xmlDoc, xmlNodeHead, "uidnum", objAccountEnquiryResponse.uidnum)
            AddXMLNode(xmlDoc, xmlNodeHead, "VIP_CODE", objAccountEnquiryResponse.VIP_CODE)
            AddXMLNode(xmlDoc, xmlNodeHead, "VISA_DETAILS", objAccountEnquiryResponse.VISA_DETAILS)
            AddXMLNode(xmlDoc, xmlNodeHead, "VISA_EXP_DATE", objAccountEnquiryResponse.VISA_EXP_DATE)
            AddXMLNode(xmlDoc, xmlNodeHead, "VISA_ISSUE_BY", objAccountEnquiryResponse.VISA_ISSUE_BY)
            AddXMLNode(xmlDoc, xmlNodeHead, "VISA_ISSUE_DATE", objAccountEnquiryResponse.VISA_ISSUE_DATE)

            clsWriteErrorLog.WriteLogFilethrd("getAccountEnquiry: XML child nodes created.", "", "", "", "", "", "")

            Return xmlDoc.InnerXml
        Catch ex As Exception
            ' Before rethrowing, the full exception text, the VB Err.Number, and the message with
            ' its source are logged, so the failure stays on record even if the caller swallows
            ' it.
            clsWriteErrorLog.WriteLogFilethrd("Error - getAccountEnquiry : ", ex.ToString, CStr(Err.Number), ex.Message & " Source : " & ex.Source, "", "", "")
            Throw ex
        Finally
            CloseClient(objAccountEnquiryRequest)
        End Try

    End Function

    ''' <summary>
    ''' Converts a transfer amount to the service's whole number, refusing one with a fractional
    ''' part rather than rounding it, so that no other sum is posted than requested.
    ''' </summary>
    Private Function WholeAmount(ByVal strAmount As String) As Integer
        Dim decAmount As Decimal = CDec(strAmount)
        If decAmount <> Decimal.Truncate(decAmount) Then Throw New BririTecException("Amount " & strAmount & " has a fractional part; the transfer service posts whole amounts only")
        Return CInt(decAmount)
    End Function

    ''' <summary>
    ''' Closes a service client once its call is done, or aborts it where a failure has faulted it.
    ''' </summary>
    Private Sub CloseClient(ByVal objClient As ServiceModel.ICommunicationObject)
        If objClient.State = ServiceModel.CommunicationState.Faulted Then objClient.Abort() Else objClient.Close()
    End Sub

    ''' <summary>
    ''' Creates an element named strNode with one text child holding strNodeText and appends it as
    ''' the last child of parentNode. parentNode must belong to xmlDoc, or AppendChild throws. Text
    ''' is escaped when the document is serialized, so "A &amp; B" comes out as "A &amp;amp; B".
    ''' </summary>
    Private Function AddXMLNode(ByVal xmlDoc As XmlDocument, ByVal parentNode As XmlElement, ByVal strNode As String, ByVal strNodeText As String) As XmlElement
        Dim xmlNode As XmlElement

        xmlNode = xmlDoc.CreateElement(strNode)

        Dim xmlNodeTextChild As XmlText

        xmlNodeTextChild = xmlDoc.CreateTextNode(strNodeText)

        ' Attaching the element before its text gives the same result as the reverse order. A
        ' child's position depends only on when AddXMLNode is called.
        parentNode.AppendChild(xmlNode)

        xmlNode.AppendChild(xmlNodeTextChild)

        Return xmlNode
    End Function

End Class
