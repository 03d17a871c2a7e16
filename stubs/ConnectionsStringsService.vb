' Stand-in for the CryptoServer service, which can't be had here. It hosts IConnectionsStrings over
' basicHttpBinding at the address of the program's client endpoint (AdmonConnectionStrings.exe.config
' beside it) and serves the connections file of the program's folder through clsConnectionsStrings.
' Start: Teltanex.CryptoServer.exe <user> <password>; it runs until stopped.
<ServiceContract(Name:="IConnectionsStrings", Namespace:="http://tempuri.org/")>
Public Interface IConnectionsStrings

    <OperationContract(Action:="http://tempuri.org/IConnectionsStrings/GetConnectionString", ReplyAction:="http://tempuri.org/IConnectionsStrings/GetConnectionStringResponse")>
    Function GetConnectionString(ByVal Server As String, ByVal ModuleId As String) As String

    <OperationContract(Action:="http://tempuri.org/IConnectionsStrings/CacheReset", ReplyAction:="http://tempuri.org/IConnectionsStrings/CacheResetResponse")>
    Sub CacheReset()
End Interface

Public Class ConnectionsStringsService
    Implements IConnectionsStrings

    Private Shared user, password As String
    Private Shared ReadOnly cache As New Dictionary(Of String, String)

    Public Function GetConnectionString(ByVal Server As String, ByVal ModuleId As String) As String Implements IConnectionsStrings.GetConnectionString
        Dim key As String = Server & "/" & ModuleId
        SyncLock cache
            If Not cache.ContainsKey(key) Then
                cache(key) = New clsConnectionsStrings(user, password).getConnectionString(Server, ModuleId)
            End If
            Return cache(key)
        End SyncLock
    End Function

    Public Sub CacheReset() Implements IConnectionsStrings.CacheReset
        SyncLock cache
            cache.Clear()
        End SyncLock
    End Sub

    Public Shared Function Start(ByVal serviceUser As String, ByVal servicePassword As String) As ServiceHost
        user = serviceUser
        password = servicePassword
        Dim config As New Xml.XmlDocument
        config.Load(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AdmonConnectionStrings.exe.config"))
        Dim host As New ServiceHost(GetType(ConnectionsStringsService))
        host.AddServiceEndpoint(GetType(IConnectionsStrings), New BasicHttpBinding(), config.SelectSingleNode("//client/endpoint/@address").Value)
        host.Open()
        Return host
    End Function

    Public Shared Sub Main(ByVal args As String())
        Start(args(0), args(1))
        Console.WriteLine("Servicio de cadenas de conexión en espera")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Class
