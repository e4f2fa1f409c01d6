Imports System.ComponentModel
Imports System.Drawing.Color
Imports System.Timers

Partial Public Class SFPDropDownOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates every control and gives it its designer values, and the Load
    ''' handler restyles those controls later, so no control may be touched before this call.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is False on the finalizer path, where other managed objects must not be
            ' touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Kept in Finally so the base form is disposed even if a component's Dispose throws.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SFPDropDownOptions))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button_Proceed = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label_SelectSFPType = New System.Windows.Forms.Label()
        Me.ComboBox_SelectSFPType = New System.Windows.Forms.ComboBox()
        Me.Label_SubType = New System.Windows.Forms.Label()
        Me.ComboBox_SFPSubType = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelProgress = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Button_LeftArrow = New System.Windows.Forms.Button()
        Me.Button_RightArrow = New System.Windows.Forms.Button()
        Me.Label_HPWarningTop = New System.Windows.Forms.Label()
        Me.Label_SFPAutoCodingMessage = New System.Windows.Forms.Label()
        Me.Label_Dravavo = New System.Windows.Forms.Label()
        Me.Label_AllRightsReserved = New System.Windows.Forms.Label()
        Me.Label_WritingInProgress = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Montserrat Medium", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(492, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 25)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "SFP Type"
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
        Me.Button_Proceed.TabIndex = 15
        Me.Button_Proceed.TabStop = False
        Me.Button_Proceed.UseVisualStyleBackColor = False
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
        'Label_SelectSFPType
        '
        Me.Label_SelectSFPType.AutoSize = True
        Me.Label_SelectSFPType.BackColor = System.Drawing.Color.Transparent
        Me.Label_SelectSFPType.Font = New System.Drawing.Font("Montserrat Medium", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SelectSFPType.ForeColor = System.Drawing.Color.White
        Me.Label_SelectSFPType.Location = New System.Drawing.Point(494, 136)
        Me.Label_SelectSFPType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_SelectSFPType.Name = "Label_SelectSFPType"
        Me.Label_SelectSFPType.Size = New System.Drawing.Size(76, 20)
        Me.Label_SelectSFPType.TabIndex = 40
        Me.Label_SelectSFPType.Text = "SFP Type"
        '
        'ComboBox_SelectSFPType
        '
        Me.ComboBox_SelectSFPType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBox_SelectSFPType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_SelectSFPType.Font = New System.Drawing.Font("Montserrat Medium", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_SelectSFPType.FormattingEnabled = True
        Me.ComboBox_SelectSFPType.Items.AddRange(New Object() {"Arista Networks", "Brocade", "Ciena", "Cisco", "Dell", "Extreme", "Fortinet", "H3C", "HuaWei", "HP_1G", "HP_10G", "Intel", "Juniper", "Korenix", "Mellanox", "Nokia", "Westermo", ".Adtran", ".Allied Telesis", ".Anritsu", ".ATI", ".Avaya", ".Cyan", ".Ericsson", ".Force 10", ".Hikvision", ".JDSU", ".Lantronics", ".Netscout", ".Nortel Networks", ".Palo Alto", ".RAD", ".Ruckus", ".Tellabs", ".VSS Monitoring"})
        Me.ComboBox_SelectSFPType.Location = New System.Drawing.Point(572, 136)
        Me.ComboBox_SelectSFPType.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_SelectSFPType.Name = "ComboBox_SelectSFPType"
        Me.ComboBox_SelectSFPType.Size = New System.Drawing.Size(210, 23)
        Me.ComboBox_SelectSFPType.TabIndex = 39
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
        Me.Label_SubType.TabIndex = 42
        Me.Label_SubType.Text = "Subtype"
        '
        'ComboBox_SFPSubType
        '
        Me.ComboBox_SFPSubType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBox_SFPSubType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_SFPSubType.Font = New System.Drawing.Font("Montserrat Medium", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_SFPSubType.FormattingEnabled = True
        Me.ComboBox_SFPSubType.Location = New System.Drawing.Point(572, 180)
        Me.ComboBox_SFPSubType.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_SFPSubType.Name = "ComboBox_SFPSubType"
        Me.ComboBox_SFPSubType.Size = New System.Drawing.Size(210, 23)
        Me.ComboBox_SFPSubType.TabIndex = 41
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
        Me.Label2.TabIndex = 46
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
        Me.Label1.TabIndex = 45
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
        Me.LabelProgress.TabIndex = 44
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
        Me.ProgressBar1.TabIndex = 43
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
        Me.Button_LeftArrow.TabIndex = 47
        Me.Button_LeftArrow.TabStop = False
        Me.Button_LeftArrow.UseVisualStyleBackColor = False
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
        Me.Button_RightArrow.TabIndex = 48
        Me.Button_RightArrow.TabStop = False
        Me.Button_RightArrow.UseVisualStyleBackColor = False
        '
        'Label_HPWarningTop
        '
        Me.Label_HPWarningTop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_HPWarningTop.BackColor = System.Drawing.Color.Transparent
        Me.Label_HPWarningTop.Font = New System.Drawing.Font("Montserrat Medium", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_HPWarningTop.ForeColor = System.Drawing.Color.White
        Me.Label_HPWarningTop.Location = New System.Drawing.Point(18, 482)
        Me.Label_HPWarningTop.Name = "Label_HPWarningTop"
        Me.Label_HPWarningTop.Size = New System.Drawing.Size(440, 50)
        Me.Label_HPWarningTop.TabIndex = 49
        Me.Label_HPWarningTop.Text = "Warning! The current SFP serial number will not be preserved after the write oper" & _
    "ation."
        '
        'Label_SFPAutoCodingMessage
        '
        Me.Label_SFPAutoCodingMessage.AutoSize = True
        Me.Label_SFPAutoCodingMessage.BackColor = System.Drawing.Color.Transparent
        Me.Label_SFPAutoCodingMessage.Font = New System.Drawing.Font("Montserrat Medium", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SFPAutoCodingMessage.ForeColor = System.Drawing.Color.White
        Me.Label_SFPAutoCodingMessage.Location = New System.Drawing.Point(496, 215)
        Me.Label_SFPAutoCodingMessage.Name = "Label_SFPAutoCodingMessage"
        Me.Label_SFPAutoCodingMessage.Size = New System.Drawing.Size(23, 16)
        Me.Label_SFPAutoCodingMessage.TabIndex = 53
        Me.Label_SFPAutoCodingMessage.Text = "     "
        Me.Label_SFPAutoCodingMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.Label_AllRightsReserved.Size = New System.Drawing.Size(116, 16)
        Me.Label_AllRightsReserved.TabIndex = 68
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
        Me.Label_WritingInProgress.TabIndex = 70
        Me.Label_WritingInProgress.Text = "Writing in progress"
        '
        'SFPDropDownOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.NewUI_SFP_Type
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(797, 607)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label_WritingInProgress)
        Me.Controls.Add(Me.Label_Dravavo)
        Me.Controls.Add(Me.Label_AllRightsReserved)
        Me.Controls.Add(Me.Label_SFPAutoCodingMessage)
        Me.Controls.Add(Me.Button_RightArrow)
        Me.Controls.Add(Me.Button_LeftArrow)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabelProgress)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label_SubType)
        Me.Controls.Add(Me.ComboBox_SFPSubType)
        Me.Controls.Add(Me.Label_SelectSFPType)
        Me.Controls.Add(Me.ComboBox_SelectSFPType)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button_Proceed)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label_HPWarningTop)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SFPDropDownOptions"
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "STARPOD"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' WithEvents lets the form's Handles clauses bind to these controls; each field is Nothing
    ''' until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button_Proceed As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label_SelectSFPType As System.Windows.Forms.Label
    ''' <summary>
    ''' DropDownList allows only the listed entries to be chosen, and Load selects index 0, so the
    ''' form opens showing "Arista Networks", the first entry.
    ''' </summary>
    Friend WithEvents ComboBox_SelectSFPType As System.Windows.Forms.ComboBox
    Friend WithEvents Label_SubType As System.Windows.Forms.Label
    ''' <summary>
    ''' This list gets no items from the designer, so Load gives it no default selection, because
    ''' setting SelectedIndex to 0 on an empty list raises ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents ComboBox_SFPSubType As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelProgress As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Button_LeftArrow As System.Windows.Forms.Button
    Friend WithEvents Button_RightArrow As System.Windows.Forms.Button
    Friend WithEvents Label_HPWarningTop As System.Windows.Forms.Label
    Friend WithEvents Label_SFPAutoCodingMessage As System.Windows.Forms.Label
    Friend WithEvents Label_Dravavo As System.Windows.Forms.Label
    Friend WithEvents Label_AllRightsReserved As System.Windows.Forms.Label
    Friend WithEvents Label_WritingInProgress As System.Windows.Forms.Label

    'Declare variables
    Dim H3C() As Byte


    'Layout events
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Runs once before the form is first shown: it applies colours and flat styling, hides the
    ''' progress and warning controls, selects the first SFP type and then centres the window.
    ''' </summary>
    Private Sub SFPDropDownOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Colours and Styling
        ComboBox_SelectSFPType.BackColor = System.Drawing.ColorTranslator.FromHtml("#121a23") 'Change combobox back colour
        ComboBox_SFPSubType.BackColor = System.Drawing.ColorTranslator.FromHtml("#121a23") 'Change combobox back colour
        ' Replaces the White set in the designer with a light grey for the auto-coding message.
        Label_SFPAutoCodingMessage.ForeColor = System.Drawing.ColorTranslator.FromHtml("#bfc2c2")

        ' Shares Label_SelectSFPType's position (494, 136), so it is hidden here to keep the two
        ' from drawing over each other.
        Label_WritingInProgress.Visible = False
        'change system version
        Label7.Text = VersionNumber

        'Make left arrow button invisible
        Button_LeftArrow.FlatStyle = FlatStyle.Flat
        ' BorderSize 0 and transparent press and hover colours keep the flat style from drawing a
        ' frame or highlight, so only the background image shows.
        Button_LeftArrow.FlatAppearance.BorderSize = 0
        Button_LeftArrow.FlatAppearance.MouseDownBackColor = Color.Transparent
        Button_LeftArrow.FlatAppearance.MouseOverBackColor = Color.Transparent
        Button_LeftArrow.BackColor = Color.Transparent

        'Make right arrow button invisible
        Button_RightArrow.FlatStyle = FlatStyle.Flat
        ' Same reasoning as for the left arrow: the designer does not give the right arrow a flat
        ' border or clear colours, so they are set here.
        Button_RightArrow.FlatAppearance.BorderSize = 0
        Button_RightArrow.FlatAppearance.MouseDownBackColor = Color.Transparent
        Button_RightArrow.FlatAppearance.MouseOverBackColor = Color.Transparent
        Button_RightArrow.BackColor = Color.Transparent
        ' With Maximum 255 and Step 1, a full bar is 255 single steps up from this 0.
        ProgressBar1.Value = 0

        'Set default value of combo box
        ComboBox_SelectSFPType.SelectedIndex = 0

        ' Label1 and Label_HPWarningTop sit at the same point (18, 482) and Label2 overlaps them
        ' below, so all of them start hidden to avoid stacked text.
        Label1.Visible = False
        Label2.Visible = False
        ' The bar and its numeric label are hidden as a pair, since LabelProgress sits just under
        ' the bar's right end at (433, 456); code that shows one should show the other.
        LabelProgress.Visible = False
        ProgressBar1.Visible = False
        ' The form's StartPosition is Manual, so without the CenterToScreen call below it would
        ' not be centred; calling it in Load places the window before it first appears.
        Label_HPWarningTop.Visible = False

        'Place the form in the center of the screen
        Me.CenterToScreen()

    End Sub

End Class
