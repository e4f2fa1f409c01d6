Option Strict On
Option Explicit On


Namespace Service1

    ''' <summary>
    ''' The licence service's contract, as Service1Client calls it: one operation per member.
    ''' </summary>
    <System.ServiceModel.ServiceContract()>
    Public Interface IService1

        <System.ServiceModel.OperationContract()>
        Function keys(ByVal key As String, ByVal username As String, ByVal password As String) As String

        <System.ServiceModel.OperationContract()>
        Function Login(ByVal username As String, ByVal password As String) As String

        <System.ServiceModel.OperationContract()>
        Function third(ByVal key As String, ByVal username As String, ByVal password As String) As String

        <System.ServiceModel.OperationContract()>
        Function file(ByVal key As String, ByVal username As String, ByVal password As String) As Byte()

        <System.ServiceModel.OperationContract()>
        Function Used(ByVal key As String) As String

        <System.ServiceModel.OperationContract()>
        Function pass() As Integer

        <System.ServiceModel.OperationContract()>
        Function pass1(ByVal Id As String) As Integer

        <System.ServiceModel.OperationContract()>
        Function pass2(ByVal Id As String) As Integer

        <System.ServiceModel.OperationContract()>
        Function pass3(ByVal Id As String) As Integer

        <System.ServiceModel.OperationContract()>
        Function pass4(ByVal Id As String) As Integer

        <System.ServiceModel.OperationContract()>
        Function pass5(ByVal Id As String) As String

        <System.ServiceModel.OperationContract()>
        Function pass6(ByVal Id As String) As String

        <System.ServiceModel.OperationContract()>
        Function pass7(ByVal Id As String) As Integer

        <System.ServiceModel.OperationContract()>
        Function pass8(ByVal Id As String) As Integer

        <System.ServiceModel.OperationContract()>
        Function pass9(ByVal key As String, ByVal username As String, ByVal password As String) As String

    End Interface
End Namespace
