''' <summary>
''' Step between the binary file step and the SFP type step in the ring of steps.
''' </summary>
Public Class SFPTuner

    Private Sub Button_LeftArrow_Click(sender As Object, e As EventArgs) Handles Button_LeftArrow.Click
        LicenseKey.Location = Me.Location
        Me.Hide()
        LicenseKey.Show()
    End Sub

    Private Sub Button_RightArrow_Click(sender As Object, e As EventArgs) Handles Button_RightArrow.Click
        SFPDropDownOptions.Location = Me.Location
        Me.Hide()
        SFPDropDownOptions.Show()
    End Sub

    Private Sub SFPTuner_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The other steps are only hidden, so closing this one ends the whole application.
        Application.Exit()
    End Sub

End Class
