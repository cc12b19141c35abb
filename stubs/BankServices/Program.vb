' Stand-in for the bank's three web services, which can't be had here: a console program that
' hosts BririTec's own IService1 contracts over WCF at the client addresses of src/app.config,
' until Enter is pressed. It answers from accounts.xml beside it; balances change in memory only.
Public Module Program

    Public Sub Main()
        Dim objHost As ServiceHost = StartHost()
        Console.WriteLine("Bank services are listening. Press Enter to stop.")
        Console.ReadLine()
        objHost.Close()
    End Sub

    ''' <summary>Opens one host with an endpoint per contract that the configuration's client section names.</summary>
    Public Function StartHost() As ServiceHost
        Dim objHost As New ServiceHost(GetType(BankService))
        Dim objClients As ClientSection = CType(ConfigurationManager.GetSection("system.serviceModel/client"), ClientSection)
        For Each objEndpoint As ChannelEndpointElement In objClients.Endpoints
            objHost.AddServiceEndpoint(Type.GetType("BririTec." & objEndpoint.Contract & ", BririTec", True), New BasicHttpBinding, objEndpoint.Address)
        Next
        objHost.Open()
        Return objHost
    End Function

End Module
