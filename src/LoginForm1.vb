''' <summary>
''' The start (My.Application's main form). It opens the STARpod box and shows the first step, or
''' devicecheck when the box or a module is missing. It is never seen and stays open, hidden,
''' while the steps run; each step ends the program when it is closed.
''' </summary>
Public Class LoginForm1
    Inherits System.Windows.Forms.Form

    Private Sub LoginForm1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.ShowInTaskbar = False
        Me.Opacity = 0

        If DLLWrapper.Wrapper_InitOpticsLibrary() = False Then
            devicecheck.setCheckType(0)
            devicecheck.Show()
        ElseIf SFPDropDownOptions.DetectDeviceInserted() = 0 And QSFPDropDown.DetectDeviceInserted() = 0 Then
            devicecheck.setCheckType(1)
            devicecheck.Show()
        Else
            SFPDropDownOptions.Show()
        End If
    End Sub

    Private Sub LoginForm1_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Hide()
    End Sub

End Class
