Partial Public Class QSFPDropDown
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds every control through InitializeComponent; colours, the version label and which
    ''' controls are visible are settled later in the Load handler.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The disposing flag is False when called from a finalizer, so the component container
            ' is released only on an explicit dispose, and only if the designer created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is released even if disposing the component list
            ' throws.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QSFPDropDown))
        Me.Button_RightArrow = New System.Windows.Forms.Button()
        Me.Button_LeftArrow = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelProgress = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label_SelectSFPType = New System.Windows.Forms.Label()
        Me.ComboBox_SelectSFPType = New System.Windows.Forms.ComboBox()
        Me.Button_Proceed = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label_XFPAutoCodingMessage = New System.Windows.Forms.Label()
        Me.Label_Dravavo = New System.Windows.Forms.Label()
        Me.Label_AllRightsReserved = New System.Windows.Forms.Label()
        Me.Label_WritingInProgress = New System.Windows.Forms.Label()
        Me.Label_SubType = New System.Windows.Forms.Label()
        Me.ComboBox_QSFPSubType = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Button_RightArrow
        '
        Me.Button_RightArrow.BackColor = System.Drawing.Color.Transparent
        Me.Button_RightArrow.BackgroundImage = My.Resources.Resources.NewUI_Next
        Me.Button_RightArrow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_RightArrow.Cursor = System.Windows.Forms.Cursors.Hand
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
        Me.Button_LeftArrow.Location = New System.Drawing.Point(643, 474)
        Me.Button_LeftArrow.Name = "Button_LeftArrow"
        Me.Button_LeftArrow.Size = New System.Drawing.Size(54, 25)
        Me.Button_LeftArrow.TabIndex = 49
        Me.Button_LeftArrow.TabStop = False
        Me.Button_LeftArrow.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Montserrat Medium", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(18, 504)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(440, 50)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "Please do not remove the transceiver from STARPOD"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Montserrat Medium", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(18, 482)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(440, 20)
        Me.Label1.TabIndex = 54
        '
        'LabelProgress
        '
        Me.LabelProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelProgress.BackColor = System.Drawing.Color.Transparent
        Me.LabelProgress.Font = New System.Drawing.Font("Montserrat Medium", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProgress.ForeColor = System.Drawing.Color.White
        Me.LabelProgress.Location = New System.Drawing.Point(433, 456)
        Me.LabelProgress.Name = "LabelProgress"
        Me.LabelProgress.Size = New System.Drawing.Size(20, 11)
        Me.LabelProgress.TabIndex = 53
        Me.LabelProgress.Text = "0"
        Me.LabelProgress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.ProgressBar1.Location = New System.Drawing.Point(21, 447)
        Me.ProgressBar1.Maximum = 255
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(429, 7)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 52
        '
        'Label_SelectSFPType
        '
        Me.Label_SelectSFPType.AutoSize = True
        Me.Label_SelectSFPType.BackColor = System.Drawing.Color.Transparent
        Me.Label_SelectSFPType.Font = New System.Drawing.Font("Montserrat Medium", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SelectSFPType.ForeColor = System.Drawing.Color.White
        Me.Label_SelectSFPType.Location = New System.Drawing.Point(494, 136)
        Me.Label_SelectSFPType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_SelectSFPType.Name = "Label_SelectSFPType"
        Me.Label_SelectSFPType.Size = New System.Drawing.Size(88, 20)
        Me.Label_SelectSFPType.TabIndex = 61
        Me.Label_SelectSFPType.Text = "QSFP Type"
        '
        'ComboBox_SelectSFPType
        '
        Me.ComboBox_SelectSFPType.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox_SelectSFPType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBox_SelectSFPType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_SelectSFPType.Font = New System.Drawing.Font("Montserrat Medium", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_SelectSFPType.FormattingEnabled = True
        Me.ComboBox_SelectSFPType.Items.AddRange(New Object() {"Arista Networks", "Ciena", "Cisco", "Dell", "Extreme", "Fortinet", "GigaMon", "HP/H3C", "Intel", "Juniper 100G", "Juniper 40G", "Mellanox", "Nokia", "Ruckus", ".Adtran", ".Anritsu", ".ATI", ".Cyan", ".Ericsson", ".Force 10", ".HuaWei", ".JDSU", ".Lantronics", ".Netscout", ".Nortel Networks", ".Palo Alto", ".RAD", ".Tellabs", ".VSS Monitoring"})
        Me.ComboBox_SelectSFPType.Location = New System.Drawing.Point(589, 136)
        Me.ComboBox_SelectSFPType.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.ComboBox_SelectSFPType.Name = "ComboBox_SelectSFPType"
        Me.ComboBox_SelectSFPType.Size = New System.Drawing.Size(190, 23)
        Me.ComboBox_SelectSFPType.TabIndex = 60
        '
        'Button_Proceed
        '
        Me.Button_Proceed.BackColor = System.Drawing.Color.Transparent
        Me.Button_Proceed.BackgroundImage = My.Resources.Resources.NewUI_Write
        Me.Button_Proceed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_Proceed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Proceed.FlatAppearance.BorderSize = 0
        Me.Button_Proceed.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button_Proceed.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button_Proceed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Proceed.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button_Proceed.Location = New System.Drawing.Point(643, 290)
        Me.Button_Proceed.Name = "Button_Proceed"
        Me.Button_Proceed.Size = New System.Drawing.Size(127, 30)
        Me.Button_Proceed.TabIndex = 59
        Me.Button_Proceed.TabStop = False
        Me.Button_Proceed.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Montserrat Medium", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(492, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 25)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "QSFP Type"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Montserrat Medium", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(645, 556)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 16)
        Me.Label7.TabIndex = 64
        Me.Label7.Text = "this labe for the"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_XFPAutoCodingMessage
        '
        Me.Label_XFPAutoCodingMessage.AutoSize = True
        Me.Label_XFPAutoCodingMessage.BackColor = System.Drawing.Color.Transparent
        Me.Label_XFPAutoCodingMessage.Font = New System.Drawing.Font("Montserrat Medium", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_XFPAutoCodingMessage.ForeColor = System.Drawing.Color.White
        Me.Label_XFPAutoCodingMessage.Location = New System.Drawing.Point(496, 215)
        Me.Label_XFPAutoCodingMessage.Name = "Label_XFPAutoCodingMessage"
        Me.Label_XFPAutoCodingMessage.Size = New System.Drawing.Size(38, 16)
        Me.Label_XFPAutoCodingMessage.TabIndex = 65
        Me.Label_XFPAutoCodingMessage.Text = "          "
        Me.Label_XFPAutoCodingMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.Label_Dravavo.TabIndex = 67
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
        Me.Label_AllRightsReserved.TabIndex = 66
        Me.Label_AllRightsReserved.Text = "All rights reserved"
        '
        'Label_WritingInProgress
        '
        Me.Label_WritingInProgress.AutoSize = True
        Me.Label_WritingInProgress.BackColor = System.Drawing.Color.Transparent
        Me.Label_WritingInProgress.Font = New System.Drawing.Font("Montserrat Medium", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_WritingInProgress.ForeColor = System.Drawing.Color.White
        Me.Label_WritingInProgress.Location = New System.Drawing.Point(494, 136)
        Me.Label_WritingInProgress.Name = "Label_WritingInProgress"
        Me.Label_WritingInProgress.Size = New System.Drawing.Size(124, 16)
        Me.Label_WritingInProgress.TabIndex = 68
        Me.Label_WritingInProgress.Text = "Writing in progress"
        '
        'Label_SubType
        '
        Me.Label_SubType.AutoSize = True
        Me.Label_SubType.BackColor = System.Drawing.Color.Transparent
        Me.Label_SubType.Font = New System.Drawing.Font("Montserrat Medium", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SubType.ForeColor = System.Drawing.Color.White
        Me.Label_SubType.Location = New System.Drawing.Point(494, 180)
        Me.Label_SubType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_SubType.Name = "Label_SubType"
        Me.Label_SubType.Size = New System.Drawing.Size(70, 20)
        Me.Label_SubType.TabIndex = 69
        Me.Label_SubType.Text = "Subtype"
        '
        'ComboBox_QSFPSubType
        '
        Me.ComboBox_QSFPSubType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBox_QSFPSubType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_QSFPSubType.Font = New System.Drawing.Font("Montserrat Medium", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_QSFPSubType.FormattingEnabled = True
        Me.ComboBox_QSFPSubType.Location = New System.Drawing.Point(589, 180)
        Me.ComboBox_QSFPSubType.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_QSFPSubType.Name = "ComboBox_QSFPSubType"
        Me.ComboBox_QSFPSubType.Size = New System.Drawing.Size(190, 23)
        Me.ComboBox_QSFPSubType.TabIndex = 70
        '
        'QSFPDropDown
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.NewUI_QSFP_Type
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(797, 607)
        Me.Controls.Add(Me.ComboBox_QSFPSubType)
        Me.Controls.Add(Me.Label_SubType)
        Me.Controls.Add(Me.Label_WritingInProgress)
        Me.Controls.Add(Me.Label_Dravavo)
        Me.Controls.Add(Me.Label_AllRightsReserved)
        Me.Controls.Add(Me.Label_XFPAutoCodingMessage)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label_SelectSFPType)
        Me.Controls.Add(Me.ComboBox_SelectSFPType)
        Me.Controls.Add(Me.Button_Proceed)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabelProgress)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Button_RightArrow)
        Me.Controls.Add(Me.Button_LeftArrow)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "QSFPDropDown"
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "STARPOD"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach to these controls, and assigning a new
    ''' control to one of these fields moves its handlers to that control.
    ''' </summary>
    Friend WithEvents Button_RightArrow As System.Windows.Forms.Button
    Friend WithEvents Button_LeftArrow As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelProgress As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label_SelectSFPType As System.Windows.Forms.Label
    Friend WithEvents ComboBox_SelectSFPType As System.Windows.Forms.ComboBox
    Friend WithEvents Button_Proceed As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label_XFPAutoCodingMessage As System.Windows.Forms.Label
    Friend WithEvents Label_Dravavo As System.Windows.Forms.Label
    Friend WithEvents Label_AllRightsReserved As System.Windows.Forms.Label
    Friend WithEvents Label_WritingInProgress As System.Windows.Forms.Label
    Friend WithEvents Label_SubType As System.Windows.Forms.Label
    Friend WithEvents ComboBox_QSFPSubType As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Back arrow: returns to the SFPDropDownOptions screen without closing this one.
    ''' </summary>
    Private Sub Button_LeftArrow_Click(sender As System.Object, e As System.EventArgs) Handles Button_LeftArrow.Click
        ' Copy this screen's position first so the type menu opens exactly where this screen was.
        SFPDropDownOptions.Location = Me.Location
        ' Hide rather than close, so this instance and its current selections stay alive for a
        ' later return.
        Me.Hide()
        ' Show on an already created but hidden form brings it back with whatever selections it
        ' still holds.
        SFPDropDownOptions.Show()
    End Sub

    ''' <summary>
    ''' Forward arrow: hands off to the ZipAndEmailProj screen the same way the back arrow hands off
    ''' to SFPDropDownOptions.
    ''' </summary>
    Private Sub Button_RightArrow_Click(sender As System.Object, e As System.EventArgs) Handles Button_RightArrow.Click
        ' With Manual, Windows places this form at its own Location whenever it is shown again,
        ' instead of picking a default position.
        Me.StartPosition = FormStartPosition.Manual
        ' Same hand-off as the back arrow: the results screen takes over this screen's position.
        ZipAndEmailProj.Location = Me.Location
        Me.Hide()
        ZipAndEmailProj.Show()
    End Sub

    ''' <summary>
    ''' Runs once, before the form is first shown, so these settings replace the designer values
    ''' from then on.
    ''' </summary>
    Private Sub QSFPDropDown_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The dark hex colour replaces the designer's SystemColors.Window background on both
        ' drop-down lists.
        ComboBox_SelectSFPType.BackColor = ColorTranslator.FromHtml("#121a23")
        ComboBox_QSFPSubType.BackColor = ColorTranslator.FromHtml("#121a23")
        Label_XFPAutoCodingMessage.ForeColor = ColorTranslator.FromHtml("#bfc2c2")
        Label1.ForeColor = ColorTranslator.FromHtml("#ffffff")
        Label2.ForeColor = ColorTranslator.FromHtml("#ffffff")
        ' This label sits at the same point (494, 136) as Label_SelectSFPType, so it must start
        ' hidden or the two overlap.
        Me.Label_WritingInProgress.Visible = False
        ' Replaces the designer placeholder text with the running version.
        Label7.Text = GlobalVars.VersionNumber
        ' Gives both arrow buttons the same flat, borderless, transparent look that the designer
        ' gives Button_Proceed, so only their images show.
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
        ' Index 0 needs the designer item list to be non-empty; it selects "Arista Networks" and
        ' raises SelectedIndexChanged.
        ComboBox_SelectSFPType.SelectedIndex = 0
        ' Warning and progress controls stay hidden until a write begins.
        Label1.Visible = False
        ' Label1 has no designer text, so it shows nothing until other code fills it in.
        Label2.Visible = False
        LabelProgress.Visible = False
        ProgressBar1.Visible = False
    End Sub

    ''' <summary>
    ''' Handles FormClosed, which fires after the form has already closed.
    ''' </summary>
    Private Sub QSFPDropDown_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing this screen ends the whole application, including screens only hidden by the
        ' arrows.
        Application.Exit()
    End Sub
End Class
