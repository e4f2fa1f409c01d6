Imports System.Drawing.Graphics
Imports System.IO.Ports
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32

Partial Public Class SFPDropDownOptions
    Inherits System.Windows.Forms.Form

    Enum WarningMessageType
        HP_1G = 0
        HP_10G = 1
        OTHERS_WITH_SUBTYPE = 2
        NO_SUBTYPE = 3
    End Enum

    ''' <summary>
    ''' Returns 1 when the wrapper reports a module on the SFP detection target, otherwise 0.
    ''' </summary>
    Public Function DetectDeviceInserted() As Byte
        If DLLWrapper.Wrapper_DetectDeviceInserted(GlobalVars.DETECT_SFP) = True Then
            Return 1
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Ends the whole application, so closing this window also ends every other form.
    ''' </summary>
    Private Sub SFPDropDownOptions_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        System.Windows.Forms.Application.Exit()
    End Sub

    Private Sub Button_RightArrow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_RightArrow.Click
        ' Copying the location before showing the next window makes it appear where this one
        ' stood.
        QSFPDropDown.Location = Me.Location
        ' Hide rather than Close keeps this form's instance for reuse.
        Me.Hide()
        QSFPDropDown.Show()
    End Sub

    Private Sub Button_LeftArrow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_LeftArrow.Click
        SFPTuner.Location = Me.Location
        Me.Hide()
        SFPTuner.Show()
    End Sub

    Private Sub SFPDropDownOptions_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' VisibleChanged fires on hiding as well; state is reset only when the form becomes
        ' visible.
        If Me.Visible = True Then
            Button_Proceed.Enabled = True
            Label_SFPAutoCodingMessage.Text = ""
        End If
    End Sub

    Private Sub ComboBox_SelectSFPType_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ComboBox_SelectSFPType.DrawItem
        Dim myBrush As Brush = Brushes.White
        Dim i As Integer
        ' Index is -1 when no item is selected; item 0 is drawn instead, so the list must hold at
        ' least one item.
        If e.Index >= 0 Then
            i = e.Index
        Else
            i = 0
        End If
        e.DrawBackground()  'Draw the background of the ComboBox control for each item.
        e.Graphics.DrawString(ComboBox_SelectSFPType.Items(i).ToString(), e.Font, myBrush, e.Bounds, StringFormat.GenericDefault) 'Draw the current item text
        e.DrawFocusRectangle()
    End Sub

    Private Sub ComboBox_SFPSubType_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ComboBox_SFPSubType.DrawItem
        Dim myBrush As Brush = Brushes.White
        Dim i As Integer
        ' Index is -1 when no item is selected; item 0 is drawn instead, so the list must hold at
        ' least one item.
        If e.Index >= 0 Then
            i = e.Index
        Else
            i = 0
        End If
        e.DrawBackground()  'Draw the background of the ComboBox control for each item.
        e.Graphics.DrawString(ComboBox_SFPSubType.Items(i).ToString(), e.Font, myBrush, e.Bounds, StringFormat.GenericDefault) 'Draw the current item text
        e.DrawFocusRectangle()
    End Sub

End Class
