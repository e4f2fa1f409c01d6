<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZipAndEmailProj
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZipAndEmailProj))
        Me.ComboBox_ModuleSelect = New System.Windows.Forms.ComboBox()
        Me.Label_ModuleSelect = New System.Windows.Forms.Label()
        Me.Label_StatusVal = New System.Windows.Forms.Label()
        Me.Label_Status = New System.Windows.Forms.Label()
        Me.Label_ReplyTo = New System.Windows.Forms.Label()
        Me.TextBox_ReplyToVal = New System.Windows.Forms.TextBox()
        Me.Label_Remarks = New System.Windows.Forms.Label()
        Me.TextBox_Remarks = New System.Windows.Forms.TextBox()
        Me.Label_BottomLeft1 = New System.Windows.Forms.Label()
        Me.Button_Send = New System.Windows.Forms.Button()
        Me.Label_SoftwareVersion = New System.Windows.Forms.Label()
        Me.Button_RightArrow = New System.Windows.Forms.Button()
        Me.Button_LeftArrow = New System.Windows.Forms.Button()
        Me.Label_Dravavo = New System.Windows.Forms.Label()
        Me.Label_AllRightsReserved = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ComboBox_ModuleSelect
        '
        Me.ComboBox_ModuleSelect.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBox_ModuleSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_ModuleSelect.Font = New System.Drawing.Font("Montserrat Medium", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_ModuleSelect.FormattingEnabled = True
        Me.ComboBox_ModuleSelect.Items.AddRange(New Object() {"SFP", "QSFP", "QSFP-DD"})
        Me.ComboBox_ModuleSelect.Location = New System.Drawing.Point(608, 62)
        Me.ComboBox_ModuleSelect.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_ModuleSelect.Name = "ComboBox_ModuleSelect"
        Me.ComboBox_ModuleSelect.Size = New System.Drawing.Size(162, 23)
        Me.ComboBox_ModuleSelect.TabIndex = 1
        '
        'Label_ModuleSelect
        '
        Me.Label_ModuleSelect.AutoSize = True
        Me.Label_ModuleSelect.BackColor = System.Drawing.Color.Transparent
        Me.Label_ModuleSelect.Font = New System.Drawing.Font("Montserrat Medium", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ModuleSelect.ForeColor = System.Drawing.Color.White
        Me.Label_ModuleSelect.Location = New System.Drawing.Point(492, 62)
        Me.Label_ModuleSelect.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_ModuleSelect.Name = "Label_ModuleSelect"
        Me.Label_ModuleSelect.Size = New System.Drawing.Size(112, 20)
        Me.Label_ModuleSelect.TabIndex = 6
        Me.Label_ModuleSelect.Text = "Select Module"
        '
        'Label_StatusVal
        '
        Me.Label_StatusVal.AutoSize = True
        Me.Label_StatusVal.BackColor = System.Drawing.Color.Transparent
        Me.Label_StatusVal.Font = New System.Drawing.Font("Montserrat Medium", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_StatusVal.ForeColor = System.Drawing.Color.White
        Me.Label_StatusVal.Location = New System.Drawing.Point(492, 389)
        Me.Label_StatusVal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_StatusVal.Name = "Label_StatusVal"
        Me.Label_StatusVal.Size = New System.Drawing.Size(157, 20)
        Me.Label_StatusVal.TabIndex = 4
        Me.Label_StatusVal.Text = "                                     "
        '
        'Label_Status
        '
        Me.Label_Status.AutoSize = True
        Me.Label_Status.BackColor = System.Drawing.Color.Transparent
        Me.Label_Status.Font = New System.Drawing.Font("Montserrat Medium", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Status.ForeColor = System.Drawing.Color.White
        Me.Label_Status.Location = New System.Drawing.Point(492, 355)
        Me.Label_Status.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Status.Name = "Label_Status"
        Me.Label_Status.Size = New System.Drawing.Size(57, 20)
        Me.Label_Status.TabIndex = 8
        Me.Label_Status.Text = "Status:"
        '
        'Label_ReplyTo
        '
        Me.Label_ReplyTo.AutoSize = True
        Me.Label_ReplyTo.BackColor = System.Drawing.Color.Transparent
        Me.Label_ReplyTo.Font = New System.Drawing.Font("Montserrat Medium", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ReplyTo.ForeColor = System.Drawing.Color.White
        Me.Label_ReplyTo.Location = New System.Drawing.Point(492, 104)
        Me.Label_ReplyTo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_ReplyTo.Name = "Label_ReplyTo"
        Me.Label_ReplyTo.Size = New System.Drawing.Size(106, 20)
        Me.Label_ReplyTo.TabIndex = 7
        Me.Label_ReplyTo.Text = "Sender Email"
        '
        'TextBox_ReplyToVal
        '
        Me.TextBox_ReplyToVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_ReplyToVal.Font = New System.Drawing.Font("Montserrat Medium", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_ReplyToVal.Location = New System.Drawing.Point(608, 104)
        Me.TextBox_ReplyToVal.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_ReplyToVal.MaximumSize = New System.Drawing.Size(162, 23)
        Me.TextBox_ReplyToVal.MinimumSize = New System.Drawing.Size(162, 23)
        Me.TextBox_ReplyToVal.Name = "TextBox_ReplyToVal"
        Me.TextBox_ReplyToVal.Size = New System.Drawing.Size(162, 22)
        Me.TextBox_ReplyToVal.TabIndex = 2
        '
        'Label_Remarks
        '
        Me.Label_Remarks.AutoSize = True
        Me.Label_Remarks.BackColor = System.Drawing.Color.Transparent
        Me.Label_Remarks.Font = New System.Drawing.Font("Montserrat Medium", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Remarks.ForeColor = System.Drawing.Color.White
        Me.Label_Remarks.Location = New System.Drawing.Point(492, 147)
        Me.Label_Remarks.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Remarks.Name = "Label_Remarks"
        Me.Label_Remarks.Size = New System.Drawing.Size(73, 20)
        Me.Label_Remarks.TabIndex = 9
        Me.Label_Remarks.Text = "Remarks"
        '
        'TextBox_Remarks
        '
        Me.TextBox_Remarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Remarks.Font = New System.Drawing.Font("Montserrat Medium", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Remarks.Location = New System.Drawing.Point(608, 155)
        Me.TextBox_Remarks.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_Remarks.Multiline = True
        Me.TextBox_Remarks.Name = "TextBox_Remarks"
        Me.TextBox_Remarks.Size = New System.Drawing.Size(164, 106)
        Me.TextBox_Remarks.TabIndex = 10
        '
        'Label_BottomLeft1
        '
        Me.Label_BottomLeft1.BackColor = System.Drawing.Color.Transparent
        Me.Label_BottomLeft1.Font = New System.Drawing.Font("Montserrat Medium", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_BottomLeft1.ForeColor = System.Drawing.Color.White
        Me.Label_BottomLeft1.Location = New System.Drawing.Point(18, 482)
        Me.Label_BottomLeft1.Name = "Label_BottomLeft1"
        Me.Label_BottomLeft1.Size = New System.Drawing.Size(440, 120)
        Me.Label_BottomLeft1.TabIndex = 40
        Me.Label_BottomLeft1.Text = "Insert your transceiver into STARPOD to send diagnostics"
        '
        'Button_Send
        '
        Me.Button_Send.BackColor = System.Drawing.Color.Transparent
        Me.Button_Send.BackgroundImage = Global.DravaVo.My.Resources.Resources.NewUI_Process
        Me.Button_Send.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_Send.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Send.FlatAppearance.BorderSize = 0
        Me.Button_Send.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button_Send.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button_Send.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Send.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button_Send.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button_Send.Location = New System.Drawing.Point(643, 290)
        Me.Button_Send.Name = "Button_Send"
        Me.Button_Send.Size = New System.Drawing.Size(127, 30)
        Me.Button_Send.TabIndex = 42
        Me.Button_Send.TabStop = False
        Me.Button_Send.UseVisualStyleBackColor = False
        '
        'Label_SoftwareVersion
        '
        Me.Label_SoftwareVersion.BackColor = System.Drawing.Color.Transparent
        Me.Label_SoftwareVersion.Font = New System.Drawing.Font("Montserrat Medium", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SoftwareVersion.ForeColor = System.Drawing.Color.White
        Me.Label_SoftwareVersion.Location = New System.Drawing.Point(645, 556)
        Me.Label_SoftwareVersion.Name = "Label_SoftwareVersion"
        Me.Label_SoftwareVersion.Size = New System.Drawing.Size(140, 16)
        Me.Label_SoftwareVersion.TabIndex = 44
        Me.Label_SoftwareVersion.Text = "this labe for the"
        Me.Label_SoftwareVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button_RightArrow
        '
        Me.Button_RightArrow.BackColor = System.Drawing.Color.Transparent
        Me.Button_RightArrow.BackgroundImage = Global.DravaVo.My.Resources.Resources.NewUI_Next
        Me.Button_RightArrow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_RightArrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_RightArrow.Location = New System.Drawing.Point(716, 474)
        Me.Button_RightArrow.Name = "Button_RightArrow"
        Me.Button_RightArrow.Size = New System.Drawing.Size(54, 25)
        Me.Button_RightArrow.TabIndex = 52
        Me.Button_RightArrow.TabStop = False
        Me.Button_RightArrow.UseVisualStyleBackColor = False
        '
        'Button_LeftArrow
        '
        Me.Button_LeftArrow.BackColor = System.Drawing.Color.Transparent
        Me.Button_LeftArrow.BackgroundImage = Global.DravaVo.My.Resources.Resources.NewUI_Back
        Me.Button_LeftArrow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_LeftArrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_LeftArrow.Location = New System.Drawing.Point(643, 474)
        Me.Button_LeftArrow.Name = "Button_LeftArrow"
        Me.Button_LeftArrow.Size = New System.Drawing.Size(54, 25)
        Me.Button_LeftArrow.TabIndex = 51
        Me.Button_LeftArrow.TabStop = False
        Me.Button_LeftArrow.UseVisualStyleBackColor = False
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
        Me.Label_Dravavo.TabIndex = 69
        Me.Label_Dravavo.Text = "Dravavo Technologies"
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
        Me.Label_AllRightsReserved.TabIndex = 68
        Me.Label_AllRightsReserved.Text = "All rights reserved"
        '
        'ZipAndEmailProj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.DravaVo.My.Resources.Resources.NewUI_SendDiagnostics
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(797, 607)
        Me.Controls.Add(Me.Label_Dravavo)
        Me.Controls.Add(Me.Label_AllRightsReserved)
        Me.Controls.Add(Me.Button_RightArrow)
        Me.Controls.Add(Me.Button_LeftArrow)
        Me.Controls.Add(Me.Label_SoftwareVersion)
        Me.Controls.Add(Me.Button_Send)
        Me.Controls.Add(Me.Label_BottomLeft1)
        Me.Controls.Add(Me.TextBox_Remarks)
        Me.Controls.Add(Me.Label_Remarks)
        Me.Controls.Add(Me.TextBox_ReplyToVal)
        Me.Controls.Add(Me.Label_ReplyTo)
        Me.Controls.Add(Me.Label_Status)
        Me.Controls.Add(Me.Label_StatusVal)
        Me.Controls.Add(Me.Label_ModuleSelect)
        Me.Controls.Add(Me.ComboBox_ModuleSelect)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ZipAndEmailProj"
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "STARPOD"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBox_ModuleSelect As System.Windows.Forms.ComboBox
    Friend WithEvents Label_ModuleSelect As System.Windows.Forms.Label
    Friend WithEvents Label_StatusVal As System.Windows.Forms.Label
    Friend WithEvents Label_Status As System.Windows.Forms.Label
    Friend WithEvents Label_ReplyTo As System.Windows.Forms.Label
    Friend WithEvents TextBox_ReplyToVal As System.Windows.Forms.TextBox
    Friend WithEvents Label_Remarks As System.Windows.Forms.Label
    Friend WithEvents TextBox_Remarks As System.Windows.Forms.TextBox
    Friend WithEvents Label_BottomLeft1 As System.Windows.Forms.Label
    Friend WithEvents Button_Send As System.Windows.Forms.Button
    Friend WithEvents Label_SoftwareVersion As System.Windows.Forms.Label
    Friend WithEvents Button_RightArrow As System.Windows.Forms.Button
    Friend WithEvents Button_LeftArrow As System.Windows.Forms.Button
    Friend WithEvents Label_Dravavo As System.Windows.Forms.Label
    Friend WithEvents Label_AllRightsReserved As System.Windows.Forms.Label
End Class
