Imports System.Runtime.ExceptionServices
Imports System.Threading

' The tests share the stand-in's module, the wrapper's open box and the mail stand-in's Maildir.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test's forms on a thread of their own (default form instances are per thread), and
''' puts module images in the STARpod stand-in's cage.
''' </summary>
Friend Module TestSupport

    ''' <summary>
    ''' The program's default form instances (My.Forms) of the calling thread.
    ''' </summary>
    Public ReadOnly Property Steps As DravaVo.My.MyProject.MyForms
        Get
            Return DravaVo.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Runs body on a new STA thread, as the program's UI thread, and rethrows what it threw.
    ''' </summary>
    Public Sub OnUIThread(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim worker As New Thread(Sub()
                                     Try
                                         body()
                                     Catch ex As Exception
                                         failure = ex
                                     End Try
                                 End Sub)
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        worker.Join()
        If failure IsNot Nothing Then
            ExceptionDispatchInfo.Capture(failure).Throw()
        End If
    End Sub

    ''' <summary>
    ''' Handles the UI thread's messages until condition holds; False when it did not within the time.
    ''' </summary>
    Public Function PumpUntil(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 60) As Boolean
        Dim deadline As DateTime = DateTime.Now.AddSeconds(seconds)
        While Not condition()
            If DateTime.Now > deadline Then
                Return False
            End If
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Return True
    End Function

    ''' <summary>
    ''' Writes the image to a new module file, names it to the stand-in (Nothing: no box plugged
    ''' in) and returns its path.
    ''' </summary>
    Public Function InsertModule(ByVal image() As Byte) As String
        Dim modulePath As String = Path.GetTempFileName()
        If image Is Nothing Then
            File.Delete(modulePath)
        Else
            File.WriteAllBytes(modulePath, image)
        End If
        Environment.SetEnvironmentVariable("STARPOD_MODULE", modulePath)
        Return modulePath
    End Function

    Public Sub UnplugBox()
        Environment.SetEnvironmentVariable("STARPOD_MODULE", Nothing)
    End Sub

    ''' <summary>
    ''' A 512-byte SFP image (A0h, then A2h) with an identifier, vendor name, part and serial number.
    ''' </summary>
    Public Function SFPImage() As Byte()
        Dim image(511) As Byte
        For i As Integer = 0 To image.Length - 1
            image(i) = CByte((i * 7 + 3) And &HFF)
        Next
        image(0) = 3
        Text.Encoding.ASCII.GetBytes("OLD VENDOR      ", 0, 16, image, 20)
        Text.Encoding.ASCII.GetBytes("SFP-PART-0001   ", 0, 16, image, 40)
        Text.Encoding.ASCII.GetBytes("SFPSERIAL000001 ", 0, 16, image, 68)
        Return image
    End Function

    ''' <summary>
    ''' A 640-byte QSFP image (lower page, then upper pages 00h to 03h) with the given identifier at
    ''' upper page 00h byte 128, page 00h selected.
    ''' </summary>
    Public Function QSFPImage(ByVal identifier As Byte) As Byte()
        Dim image(639) As Byte
        For i As Integer = 0 To image.Length - 1
            image(i) = CByte((i * 5 + 1) And &HFF)
        Next
        image(0) = identifier
        image(127) = 0
        image(128) = identifier
        Text.Encoding.ASCII.GetBytes("OLD VENDOR      ", 0, 16, image, 148)
        Text.Encoding.ASCII.GetBytes("QSFP-PART-0001  ", 0, 16, image, 168)
        Text.Encoding.ASCII.GetBytes("QSFPSERIAL00001 ", 0, 16, image, 196)
        Return image
    End Function

End Module
