' A Windows Forms screen lets the user pick a binary file, checks it through
' Mainfrm.CheckFileAndLoadContents, and moves on to the warning form only when the check returns a
' code other than 1 to 7. The chosen path lives in strFileName, which is set either by the file
' dialog or by ShowMe, and ShowMe may be called from any thread. The arrow buttons hand off to
' neighbouring forms at the same screen position, and closing this form exits the whole
' application.
Imports System.IO

Public Class LicenseKey

    Public key As String
    ''' <summary>
    ''' An empty value means no file has been chosen yet, and Button5 then returns without doing
    ''' anything.
    ''' </summary>
    Dim strFileName As String = ""
    ''' <summary>
    ''' The label shows only the file name, so this tooltip carries the full path.
    ''' </summary>
    Dim ToolTip1 As New ToolTip()

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The arrow buttons are made flat, with no border and transparent hover and press colours, so
    ''' clicking or hovering them draws no visible highlight.
    ''' </summary>
    Private Sub LicenseKey_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Label7.Text = GlobalVars.VersionNumber

        Button_LeftArrow.FlatStyle = FlatStyle.Flat
        Button_LeftArrow.FlatAppearance.BorderSize = 0
        Button_LeftArrow.FlatAppearance.MouseDownBackColor = Color.Transparent
        Button_LeftArrow.FlatAppearance.MouseOverBackColor = Color.Transparent
        Button_LeftArrow.BackColor = Color.Transparent
        Button_RightArrow.FlatStyle = FlatStyle.Flat
        Button_RightArrow.FlatAppearance.BorderSize = 0
        Button_RightArrow.FlatAppearance.MouseDownBackColor = Color.Transparent
        Button_RightArrow.FlatAppearance.MouseOverBackColor = Color.Transparent
        Button_RightArrow.BackColor = Color.Transparent

        Label_SelectedFilePath.BackColor = ColorTranslator.FromHtml("#121a23")
        Label_SelectedFilePath.ForeColor = ColorTranslator.FromHtml("#bfc2c2")
        Label_StatusMessage.ForeColor = ColorTranslator.FromHtml("#bfc2c2")

        Label1.ForeColor = ColorTranslator.FromHtml("#ffffff")
        Label2.ForeColor = ColorTranslator.FromHtml("#ffffff")

    End Sub

    Private Sub LicenseKey_Activated(sender As Object, e As EventArgs) Handles Me.Activated
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Each error code from 1 to 7 shows its own status message and stops here. Any other returned
    ''' value, including 0, falls through and opens the warning form.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        Dim fileCheckResult As Byte = 0

        'validate loaded file to write
        If strFileName = "" Then
            Return
        End If
        ' The same path is checked again on every click, so a file changed on disk after it was
        ' selected is checked in its current state.
        fileCheckResult = Mainfrm.CheckFileAndLoadContents(strFileName)
        If fileCheckResult = 1 Then
            'not dividable by 128
            Label_StatusMessage.Text = "Invalid file size..."
            Return
        ElseIf fileCheckResult = 2 Then
            'no proper start for page
            Label_StatusMessage.Text = "Invalid page type..."
            Return
        ElseIf fileCheckResult = 3 Then
            'contains address 256
            Label_StatusMessage.Text = "Exceeds address 255..."
            Return
        ElseIf fileCheckResult = 4 Then
            'contains less than 128 bytes to write
            Label_StatusMessage.Text = "Incomplete bytes to write..."
            Return
        ElseIf fileCheckResult = 5 Then
            'contains more pages than what the mem map allows
            Label_StatusMessage.Text = "Too many pages in file..."
            Return
        ElseIf fileCheckResult = 6 Then
            'QSFP or QSFPDD start page has invalid start address
            Label_StatusMessage.Text = "Invalid QSFP or QSFPDD start address..."
            Return
        ElseIf fileCheckResult = 7 Then
            'Password comp or custom password page has invalid value in custom flag byte
            Label_StatusMessage.Text = "Invalid custom password flag value..."
            Return
        End If

        ' The next form takes this form's position so the switch appears in place. This form is
        ' hidden rather than closed, because closing it would end the application.
        warning.Location = Me.Location
        warning.Show()
        Me.Hide()

    End Sub

    Private Sub LicenseKey_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing this form ends the entire application, which is why the navigation handlers use
        ' Hide instead of Close.
        Application.Exit()
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button_RightArrow_Click(sender As Object, e As EventArgs) Handles Button_RightArrow.Click

        SFPTuner.Location = Me.Location
        Me.Hide()
        SFPTuner.Show()

    End Sub

    Private Sub Button_LeftArrow_Click(sender As Object, e As EventArgs) Handles Button_LeftArrow.Click

        ZipAndEmailProj.Location = Me.Location
        Me.Hide()
        ZipAndEmailProj.Show()

    End Sub

    Private Sub Button_SelectFile_Click(sender As Object, e As EventArgs) Handles Button_SelectFile.Click

        Dim fileDialog As New OpenFileDialog()

        fileDialog.Title = "Select Binary File"
        fileDialog.InitialDirectory = "C:\"
        ' Any file type can be chosen here. Its contents are checked only when Button5 is pressed.
        fileDialog.Filter = "All files (*.*)|*.*|All files (*.*)|*.*"
        fileDialog.FilterIndex = 2
        fileDialog.RestoreDirectory = True

        If fileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

            strFileName = fileDialog.FileName
            Label_SelectedFilePath.Text = Path.GetFileName(strFileName)
            ToolTip1.SetToolTip(Label_SelectedFilePath, strFileName)

        End If

    End Sub

    Private Delegate Sub ShowMeInvoker(ByVal text As String)
    ''' <summary>
    ''' When called off the UI thread, ShowMe re-invokes itself on the form's thread through Invoke.
    ''' An empty fileName keeps the previous selection but still shows the form.
    ''' </summary>
    Public Sub ShowMe(ByVal fileName As String)
        If Me.InvokeRequired Then
            Dim d = New ShowMeInvoker(AddressOf Me.ShowMe)
            Me.Invoke(d, New Object() {fileName})
        Else

            If fileName <> "" Then

                strFileName = fileName
                Label_SelectedFilePath.Text = Path.GetFileName(fileName)
                ToolTip1.SetToolTip(Label_SelectedFilePath, fileName)

            End If

            Me.Show()
        End If
    End Sub

End Class
