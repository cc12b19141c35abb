' The library's example: mono Example.exe balance|enquiry|transfer <request.xml> loads the request,
' calls the matching method of clsFENSANORServiceConnector and prints what it returns.
Module Program

    ''' <summary>
    ''' Returns 1 for a wrong argument count and for any exception raised while loading or calling,
    ''' and 0 once a reply has been printed.
    ''' </summary>
    Function Main(ByVal args As String()) As Integer
        If args.Length <> 2 Then
            Console.WriteLine("usage: Example.exe balance|enquiry|transfer <request.xml>")
            Return 1
        End If
        Try
            Dim xmlRequest As New XmlDocument
            ' A missing file or malformed XML throws here and ends in the Catch below, so the
            ' program prints the message and returns 1.
            xmlRequest.Load(args(1))
            Dim objConnector As New BririTec.clsFENSANORServiceConnector
            Select Case args(0)
                Case "balance" : Console.WriteLine(objConnector.getAccountBalance(xmlRequest))
                Case "enquiry" : Console.WriteLine(objConnector.getAccountEnquiry(xmlRequest))
                Case "transfer" : Console.WriteLine(objConnector.getAccountBalanceTransfer(xmlRequest))
                ' Names are matched case-sensitively, so "Balance" also lands here and exits with
                ' 1.
                Case Else : Throw New ArgumentException("unknown operation " & args(0) & ": use balance, enquiry or transfer")
            End Select
            Return 0
        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Return 1
        End Try
    End Function

End Module
