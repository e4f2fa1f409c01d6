''' <summary>
''' Shows a warning before a firmware write: on load it sets the warning text and the version label,
''' one button passes control to Mainfrm and another to LicenseKey at this form's position, and
''' closing this form ends the application.
''' </summary>
Public Class warning

	Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
		Label1.Text = "Please Wait!"
		Label2.Text = ""


		Me.Cursor = Cursors.WaitCursor
		' The form is hidden rather than closed, because closing it would raise FormClosed and
		' exit the application.
		Me.Hide()
		Mainfrm.Location = Me.Location
		Mainfrm.Show()
	End Sub

	Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
		LicenseKey.Location = Me.Location
		LicenseKey.Show()
		Me.Hide()
	End Sub

	Private Sub warning_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		Application.Exit()
	End Sub

	Private Sub warning_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Label6.ForeColor = System.Drawing.ColorTranslator.FromHtml("#ffffff")

		Label6.Text = "Warning! This process is irreversible. Please make sure the file is for the transceiver you are trying to reprogram." + vbCrLf + _
																						"Writing a wrong firmware may cause your SFP or QSFP to fail."

		Label7.Text = GlobalVars.VersionNumber
	End Sub

End Class
