''' <summary>
''' Shows a critical message on load, chosen by CheckType, and exits the whole application when the
''' form closes.
''' </summary>
Public Class devicecheck

    Dim CheckType As Byte

    Private Sub devicecheck_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' CheckType is 0 unless setCheckType ran before the form loaded, so 0 means the USB box
        ' was not found.
        If CheckType = 0 Then
            MsgBox("Detection of STARpod failed.  Please ensure that it is plugged into an available USB port and powered on.", MsgBoxStyle.Critical)
        Else
            MsgBox("No device inserted. Please insert device and click OK.", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub devicecheck_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Application.Exit()

    End Sub
    Public Sub setCheckType(devType As Byte)
        CheckType = devType
    End Sub

End Class
