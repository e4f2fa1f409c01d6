<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LicenseKey
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LicenseKey))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button_RightArrow = New System.Windows.Forms.Button()
        Me.Button_LeftArrow = New System.Windows.Forms.Button()
        Me.Button_SelectFile = New System.Windows.Forms.Button()
        Me.Label_StatusMessage = New System.Windows.Forms.Label()
        Me.Label_SelectedFilePath = New System.Windows.Forms.Label()
        Me.Label_AllRightsReserved = New System.Windows.Forms.Label()
        Me.Label_Dravavo = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Montserrat Medium", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(18, 482)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(440, 20)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Please select the file to program."
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Montserrat Medium", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(18, 504)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(440, 50)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Make sure the file is correct then click ""Write"" when ready"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Montserrat Medium", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(492, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(295, 25)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "SFP/QSFP/QSFP-DD Binary File"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Transparent
        Me.Button5.BackgroundImage = My.Resources.Resources.NewUI_Write
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button5.Location = New System.Drawing.Point(643, 290)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(127, 30)
        Me.Button5.TabIndex = 15
        Me.Button5.TabStop = False
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Montserrat Medium", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(645, 556)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 16)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "this labe for the"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button_RightArrow
        '
        Me.Button_RightArrow.BackColor = System.Drawing.Color.Transparent
        Me.Button_RightArrow.BackgroundImage = My.Resources.Resources.NewUI_Next
        Me.Button_RightArrow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_RightArrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_RightArrow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_RightArrow.Location = New System.Drawing.Point(716, 474)
        Me.Button_RightArrow.Name = "Button_RightArrow"
        Me.Button_RightArrow.Size = New System.Drawing.Size(54, 25)
        Me.Button_RightArrow.TabIndex = 50
        Me.Button_RightArrow.TabStop = False
        Me.Button_RightArrow.UseVisualStyleBackColor = False
        '
        'Button_LeftArrow
        '
        Me.Button_LeftArrow.BackColor = System.Drawing.Color.Transparent
        Me.Button_LeftArrow.BackgroundImage = My.Resources.Resources.NewUI_Back
        Me.Button_LeftArrow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_LeftArrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_LeftArrow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_LeftArrow.Location = New System.Drawing.Point(643, 474)
        Me.Button_LeftArrow.Name = "Button_LeftArrow"
        Me.Button_LeftArrow.Size = New System.Drawing.Size(54, 25)
        Me.Button_LeftArrow.TabIndex = 49
        Me.Button_LeftArrow.TabStop = False
        Me.Button_LeftArrow.UseVisualStyleBackColor = False
        '
        'Button_SelectFile
        '
        Me.Button_SelectFile.BackColor = System.Drawing.Color.Transparent
        Me.Button_SelectFile.BackgroundImage = My.Resources.Resources.NewUI_Browse
        Me.Button_SelectFile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_SelectFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_SelectFile.FlatAppearance.BorderSize = 0
        Me.Button_SelectFile.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button_SelectFile.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button_SelectFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_SelectFile.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button_SelectFile.Location = New System.Drawing.Point(498, 137)
        Me.Button_SelectFile.Name = "Button_SelectFile"
        Me.Button_SelectFile.Size = New System.Drawing.Size(77, 27)
        Me.Button_SelectFile.TabIndex = 51
        Me.Button_SelectFile.UseVisualStyleBackColor = False
        '
        'Label_StatusMessage
        '
        Me.Label_StatusMessage.AutoSize = True
        Me.Label_StatusMessage.BackColor = System.Drawing.Color.Transparent
        Me.Label_StatusMessage.Font = New System.Drawing.Font("Montserrat Medium", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_StatusMessage.ForeColor = System.Drawing.Color.White
        Me.Label_StatusMessage.Location = New System.Drawing.Point(504, 170)
        Me.Label_StatusMessage.Name = "Label_StatusMessage"
        Me.Label_StatusMessage.Size = New System.Drawing.Size(101, 20)
        Me.Label_StatusMessage.TabIndex = 52
        Me.Label_StatusMessage.Text = "                       "
        Me.Label_StatusMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_SelectedFilePath
        '
        Me.Label_SelectedFilePath.AutoEllipsis = True
        Me.Label_SelectedFilePath.BackColor = System.Drawing.Color.Black
        Me.Label_SelectedFilePath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_SelectedFilePath.Font = New System.Drawing.Font("Montserrat Medium", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SelectedFilePath.ForeColor = System.Drawing.Color.White
        Me.Label_SelectedFilePath.Location = New System.Drawing.Point(595, 138)
        Me.Label_SelectedFilePath.MaximumSize = New System.Drawing.Size(175, 23)
        Me.Label_SelectedFilePath.MinimumSize = New System.Drawing.Size(175, 23)
        Me.Label_SelectedFilePath.Name = "Label_SelectedFilePath"
        Me.Label_SelectedFilePath.Size = New System.Drawing.Size(175, 23)
        Me.Label_SelectedFilePath.TabIndex = 53
        Me.Label_SelectedFilePath.Text = "               "
        Me.Label_SelectedFilePath.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_AllRightsReserved
        '
        Me.Label_AllRightsReserved.AutoSize = True
        Me.Label_AllRightsReserved.BackColor = System.Drawing.Color.Transparent
        Me.Label_AllRightsReserved.Font = New System.Drawing.Font("Montserrat Medium", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_AllRightsReserved.ForeColor = System.Drawing.Color.White
        Me.Label_AllRightsReserved.Location = New System.Drawing.Point(669, 540)
        Me.Label_AllRightsReserved.Name = "Label_AllRightsReserved"
        Me.Label_AllRightsReserved.Size = New System.Drawing.Size(115, 16)
        Me.Label_AllRightsReserved.TabIndex = 54
        Me.Label_AllRightsReserved.Text = "All rights reserved"
        '
        'Label_Dravavo
        '
        Me.Label_Dravavo.AutoSize = True
        Me.Label_Dravavo.BackColor = System.Drawing.Color.Transparent
        Me.Label_Dravavo.Font = New System.Drawing.Font("Montserrat Medium", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Dravavo.ForeColor = System.Drawing.Color.White
        Me.Label_Dravavo.Location = New System.Drawing.Point(613, 521)
        Me.Label_Dravavo.Name = "Label_Dravavo"
        Me.Label_Dravavo.Size = New System.Drawing.Size(172, 20)
        Me.Label_Dravavo.TabIndex = 55
        Me.Label_Dravavo.Text = "Dravavo Technologies"
        '
        'LicenseKey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.NewUI_SFP_QSFP_Binary_Files
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(797, 607)
        Me.Controls.Add(Me.Label_Dravavo)
        Me.Controls.Add(Me.Label_AllRightsReserved)
        Me.Controls.Add(Me.Label_SelectedFilePath)
        Me.Controls.Add(Me.Label_StatusMessage)
        Me.Controls.Add(Me.Button_SelectFile)
        Me.Controls.Add(Me.Button_RightArrow)
        Me.Controls.Add(Me.Button_LeftArrow)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LicenseKey"
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "STARPOD"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button_RightArrow As System.Windows.Forms.Button
    Friend WithEvents Button_LeftArrow As System.Windows.Forms.Button
    Friend WithEvents Button_SelectFile As System.Windows.Forms.Button
    Friend WithEvents Label_StatusMessage As System.Windows.Forms.Label
    Friend WithEvents Label_SelectedFilePath As System.Windows.Forms.Label
    Friend WithEvents Label_AllRightsReserved As System.Windows.Forms.Label
    Friend WithEvents Label_Dravavo As System.Windows.Forms.Label
End Class
