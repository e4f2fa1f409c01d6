<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class warning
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(warning))
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Button4 = New System.Windows.Forms.Button()
		Me.Button5 = New System.Windows.Forms.Button()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label_Dravavo = New System.Windows.Forms.Label()
		Me.Label_AllRightsReserved = New System.Windows.Forms.Label()
		Me.SuspendLayout()
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Font = New System.Drawing.Font("Montserrat Medium", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.Color.White
		Me.Label6.Location = New System.Drawing.Point(18, 482)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(440, 100)
		Me.Label6.TabIndex = 24
		'
		'Button4
		'
		Me.Button4.BackColor = System.Drawing.Color.Transparent
		Me.Button4.BackgroundImage = Global.DravaVo.My.Resources.Resources.NewUI_No
		Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
		Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
		Me.Button4.FlatAppearance.BorderSize = 0
		Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
		Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
		Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
		Me.Button4.Location = New System.Drawing.Point(600, 288)
		Me.Button4.Name = "Button4"
		Me.Button4.Size = New System.Drawing.Size(85, 30)
		Me.Button4.TabIndex = 30
		Me.Button4.TabStop = False
		Me.Button4.UseVisualStyleBackColor = False
		'
		'Button5
		'
		Me.Button5.BackColor = System.Drawing.Color.Transparent
		Me.Button5.BackgroundImage = Global.DravaVo.My.Resources.Resources.NewUI_Yes
		Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
		Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
		Me.Button5.FlatAppearance.BorderSize = 0
		Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
		Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
		Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
		Me.Button5.Location = New System.Drawing.Point(509, 288)
		Me.Button5.Name = "Button5"
		Me.Button5.Size = New System.Drawing.Size(85, 30)
		Me.Button5.TabIndex = 29
		Me.Button5.TabStop = False
		Me.Button5.UseVisualStyleBackColor = False
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Font = New System.Drawing.Font("Montserrat Medium", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.White
		Me.Label1.Location = New System.Drawing.Point(505, 238)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(95, 25)
		Me.Label1.TabIndex = 31
		Me.Label1.Text = "Warning!"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Font = New System.Drawing.Font("Montserrat Medium", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.White
		Me.Label2.Location = New System.Drawing.Point(506, 263)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(262, 20)
		Me.Label2.TabIndex = 32
		Me.Label2.Text = "Are you sure you want to proceed?"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.Font = New System.Drawing.Font("Montserrat Medium", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.Color.White
		Me.Label7.Location = New System.Drawing.Point(645, 556)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(140, 16)
		Me.Label7.TabIndex = 65
		Me.Label7.Text = "this labe for the"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
		Me.Label_Dravavo.TabIndex = 71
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
		Me.Label_AllRightsReserved.Size = New System.Drawing.Size(116, 16)
		Me.Label_AllRightsReserved.TabIndex = 70
		Me.Label_AllRightsReserved.Text = "All rights reserved"
		'
		'warning
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackgroundImage = Global.DravaVo.My.Resources.Resources.NewUI_WritingInProgress
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
		Me.ClientSize = New System.Drawing.Size(797, 607)
		Me.Controls.Add(Me.Label_Dravavo)
		Me.Controls.Add(Me.Label_AllRightsReserved)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Button4)
		Me.Controls.Add(Me.Button5)
		Me.Controls.Add(Me.Label6)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.DoubleBuffered = True
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "warning"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "STARPOD"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Button4 As System.Windows.Forms.Button
	Friend WithEvents Button5 As System.Windows.Forms.Button
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label_Dravavo As System.Windows.Forms.Label
	Friend WithEvents Label_AllRightsReserved As System.Windows.Forms.Label
End Class
