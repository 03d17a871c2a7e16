' Client-side proxy for a remote service that returns a connection string for a given server and
' module id and can reset the service's cache. The interface defines the service contract and the
' SOAP action of each operation. The client class inherits the channel plumbing from the
' framework's ClientBase and passes each call unchanged to the channel built from its endpoint
' settings.
Option Strict On
Option Explicit On


Namespace svcConnectionsStrings
    
    ''' <summary>
    ''' ConfigurationName is the contract name that client endpoint entries in the application
    ''' configuration must use.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="svcConnectionsStrings.IConnectionsStrings")>  _
    Public Interface IConnectionsStrings
        
        ''' <summary>
        ''' The Action strings must match the service's operations, or the service cannot route the
        ''' message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IConnectionsStrings/GetConnectionString", ReplyAction:="http://tempuri.org/IConnectionsStrings/GetConnectionStringResponse")>  _
        Function GetConnectionString(ByVal Server As String, ByVal ModuleId As String) As String
        
        ''' <summary>
        ''' The operation is not one-way, so the call waits for the service's empty reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IConnectionsStrings/CacheReset", ReplyAction:="http://tempuri.org/IConnectionsStrings/CacheResetResponse")>  _
        Sub CacheReset()
    End Interface
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")>  _
    Public Class ConnectionsStringsClient
        Inherits System.ServiceModel.ClientBase(Of AdmonConnectionStrings.svcConnectionsStrings.IConnectionsStrings)
        Implements AdmonConnectionStrings.svcConnectionsStrings.IConnectionsStrings
        
        ''' <summary>
        ''' Endpoint settings are read from the application configuration for this contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file entry; the caller supplies the binding and address.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Function GetConnectionString(ByVal Server As String, ByVal ModuleId As String) As String Implements AdmonConnectionStrings.svcConnectionsStrings.IConnectionsStrings.GetConnectionString
            ' Each call is a blocking remote round trip, and service faults surface here as
            ' exceptions.
            Return MyBase.Channel.GetConnectionString(Server, ModuleId)
        End Function
        
        Public Sub CacheReset() Implements AdmonConnectionStrings.svcConnectionsStrings.IConnectionsStrings.CacheReset
            MyBase.Channel.CacheReset
        End Sub
    End Class
End Namespace
