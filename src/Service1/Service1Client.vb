' Generated WCF client proxy that exposes each IService1 operation as a method and forwards it
' unchanged to the channel that ClientBase builds. The chosen constructor decides the endpoint:
' from configuration, by endpoint name, by name with an overriding address, or from a binding and
' address given in code. Each call is synchronous and blocks until the service replies. Transport
' or service failures surface as the exceptions the channel throws. Nothing here closes the
' client, so the caller owns its lifetime and must call Close or Abort.
Option Strict On
Option Explicit On


Namespace Service1
    
    
    ''' <summary>
    ''' These attributes stop the debugger from stepping into the one-line forwarders and mark the
    ''' class as tool-generated.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Service1Client
        Inherits System.ServiceModel.ClientBase(Of DravaVo.Service1.IService1)
        Implements DravaVo.Service1.IService1
        
        ''' <summary>
        ''' Uses the single client endpoint configured for IService1; ClientBase throws if the
        ''' configuration has none or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects the configured endpoint with this name; its binding and address both come from
        ''' configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Binding and behaviours come from the named configuration entry, while remoteAddress,
        ''' parsed as a URI, replaces that entry's address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file, since both binding and address are supplied in code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Function keys(ByVal key As String, ByVal username As String, ByVal password As String) As String Implements DravaVo.Service1.IService1.keys
            ' Channel is created and opened on first use and reused by later calls on this
            ' instance; the reply string is returned as received.
            Return MyBase.Channel.keys(key, username, password)
        End Function
        
        Public Function Login(ByVal username As String, ByVal password As String) As String Implements DravaVo.Service1.IService1.Login
            Return MyBase.Channel.Login(username, password)
        End Function
        
        Public Function third(ByVal key As String, ByVal username As String, ByVal password As String) As String Implements DravaVo.Service1.IService1.third
            Return MyBase.Channel.third(key, username, password)
        End Function
        
        Public Function file(ByVal key As String, ByVal username As String, ByVal password As String) As Byte() Implements DravaVo.Service1.IService1.file
            ' The byte array arrives whole in one reply message, so its size is bounded by the
            ' binding's message size limits.
            Return MyBase.Channel.file(key, username, password)
        End Function
        
        Public Function Used(ByVal key As String) As String Implements DravaVo.Service1.IService1.Used
            Return MyBase.Channel.Used(key)
        End Function
        
        Public Function pass() As Integer Implements DravaVo.Service1.IService1.pass
            ' Takes no arguments; the Integer reply is passed back unchanged.
            Return MyBase.Channel.pass
        End Function
        
        Public Function pass1(ByVal Id As String) As Integer Implements DravaVo.Service1.IService1.pass1
            Return MyBase.Channel.pass1(Id)
        End Function
        
        Public Function pass2(ByVal Id As String) As Integer Implements DravaVo.Service1.IService1.pass2
            Return MyBase.Channel.pass2(Id)
        End Function
        
        Public Function pass3(ByVal Id As String) As Integer Implements DravaVo.Service1.IService1.pass3
            Return MyBase.Channel.pass3(Id)
        End Function
        
        Public Function pass4(ByVal Id As String) As Integer Implements DravaVo.Service1.IService1.pass4
            Return MyBase.Channel.pass4(Id)
        End Function
        
        Public Function pass5(ByVal Id As String) As String Implements DravaVo.Service1.IService1.pass5
            Return MyBase.Channel.pass5(Id)
        End Function
        
        Public Function pass6(ByVal Id As String) As String Implements DravaVo.Service1.IService1.pass6
            Return MyBase.Channel.pass6(Id)
        End Function
        
        Public Function pass7(ByVal Id As String) As Integer Implements DravaVo.Service1.IService1.pass7
            Return MyBase.Channel.pass7(Id)
        End Function
        
        Public Function pass8(ByVal Id As String) As Integer Implements DravaVo.Service1.IService1.pass8
            Return MyBase.Channel.pass8(Id)
        End Function
        
        Public Function pass9(ByVal key As String, ByVal username As String, ByVal password As String) As String Implements DravaVo.Service1.IService1.pass9
            Return MyBase.Channel.pass9(key, username, password)
        End Function
    End Class
End Namespace
