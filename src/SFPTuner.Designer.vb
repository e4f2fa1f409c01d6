<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SFPTuner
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SFPTuner))
        Me.Button_LeftArrow = New System.Windows.Forms.Button()
        Me.Button_RightArrow = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button_LeftArrow
        '
        Me.Button_LeftArrow.BackColor = System.Drawing.Color.Transparent
        Me.Button_LeftArrow.BackgroundImage = My.Resources.Resources.NewUI_Back
        Me.Button_LeftArrow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_LeftArrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_LeftArrow.FlatAppearance.BorderSize = 0
        Me.Button_LeftArrow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button_LeftArrow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button_LeftArrow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_LeftArrow.Location = New System.Drawing.Point(643, 474)
        Me.Button_LeftArrow.Name = "Button_LeftArrow"
        Me.Button_LeftArrow.Size = New System.Drawing.Size(54, 25)
        Me.Button_LeftArrow.TabIndex = 0
        Me.Button_LeftArrow.TabStop = False
        Me.Button_LeftArrow.UseVisualStyleBackColor = False
        '
        'Button_RightArrow
        '
        Me.Button_RightArrow.BackColor = System.Drawing.Color.Transparent
        Me.Button_RightArrow.BackgroundImage = My.Resources.Resources.NewUI_Next
        Me.Button_RightArrow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_RightArrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_RightArrow.FlatAppearance.BorderSize = 0
        Me.Button_RightArrow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button_RightArrow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button_RightArrow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_RightArrow.Location = New System.Drawing.Point(716, 474)
        Me.Button_RightArrow.Name = "Button_RightArrow"
        Me.Button_RightArrow.Size = New System.Drawing.Size(54, 25)
        Me.Button_RightArrow.TabIndex = 1
        Me.Button_RightArrow.TabStop = False
        Me.Button_RightArrow.UseVisualStyleBackColor = False
        '
        'SFPTuner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(797, 607)
        Me.Controls.Add(Me.Button_RightArrow)
        Me.Controls.Add(Me.Button_LeftArrow)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SFPTuner"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "STARPOD"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button_LeftArrow As System.Windows.Forms.Button
    Friend WithEvents Button_RightArrow As System.Windows.Forms.Button
End Class
