' Stand-in for the maker's licence service that Service1Client calls, which can't be had here: one
' class that implements IService1 and refuses every call, whatever it is sent. It grants nothing:
' a refusal text for String members, 0 for Integer members and an empty array for file.

Imports DravaVo.Service1

Public Class LicenceService
    Implements IService1

    Public Const REFUSED As String = "Refused: this stand-in grants no licence."

    Public Function keys(ByVal key As String, ByVal username As String, ByVal password As String) As String Implements IService1.keys
        Return REFUSED
    End Function

    Public Function Login(ByVal username As String, ByVal password As String) As String Implements IService1.Login
        Return REFUSED
    End Function

    Public Function third(ByVal key As String, ByVal username As String, ByVal password As String) As String Implements IService1.third
        Return REFUSED
    End Function

    Public Function file(ByVal key As String, ByVal username As String, ByVal password As String) As Byte() Implements IService1.file
        Return New Byte() {}
    End Function

    Public Function Used(ByVal key As String) As String Implements IService1.Used
        Return REFUSED
    End Function

    Public Function pass() As Integer Implements IService1.pass
        Return 0
    End Function

    Public Function pass1(ByVal Id As String) As Integer Implements IService1.pass1
        Return 0
    End Function

    Public Function pass2(ByVal Id As String) As Integer Implements IService1.pass2
        Return 0
    End Function

    Public Function pass3(ByVal Id As String) As Integer Implements IService1.pass3
        Return 0
    End Function

    Public Function pass4(ByVal Id As String) As Integer Implements IService1.pass4
        Return 0
    End Function

    Public Function pass5(ByVal Id As String) As String Implements IService1.pass5
        Return REFUSED
    End Function

    Public Function pass6(ByVal Id As String) As String Implements IService1.pass6
        Return REFUSED
    End Function

    Public Function pass7(ByVal Id As String) As Integer Implements IService1.pass7
        Return 0
    End Function

    Public Function pass8(ByVal Id As String) As Integer Implements IService1.pass8
        Return 0
    End Function

    Public Function pass9(ByVal key As String, ByVal username As String, ByVal password As String) As String Implements IService1.pass9
        Return REFUSED
    End Function

End Class
