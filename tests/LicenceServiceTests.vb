Imports System.ServiceModel
Imports DravaVo.Service1

Public Class LicenceServiceTests

    <Fact>
    Public Sub ClientCallsComeBackRefused()
        ' Each process gets its own port between 20000 and 39999: process 45123 gives 20000 + 5123
        ' = 25123.
        Dim address As New Uri("http://127.0.0.1:" & (20000 + Process.GetCurrentProcess().Id Mod 20000) & "/Service1")
        Dim host As New ServiceHost(GetType(LicenceService), address)
        ' An empty relative address puts the endpoint at the base address the client calls.
        host.AddServiceEndpoint(GetType(IService1), New BasicHttpBinding(), "")
        host.Open()
        Try
            Dim client As New Service1Client(New BasicHttpBinding(), New EndpointAddress(address))
            Assert.Equal(LicenceService.REFUSED, client.Login("user", "password"))
            Assert.Empty(client.file("key", "user", "password"))
            client.Close()
        Finally
            host.Close()
        End Try
    End Sub

End Class
