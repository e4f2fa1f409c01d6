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
    Private Sub SFPDropDownOptions_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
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

    Private Sub SFPDropDownOptions_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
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

    Private Sub ComboBox_SelectSFPType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_SelectSFPType.SelectedIndexChanged
        ' Only the HP types carry the serial number warning.
        Label_HPWarningTop.Visible = (ComboBox_SelectSFPType.Text = "HP_1G" Or ComboBox_SelectSFPType.Text = "HP_10G")
        ' No SFP type in the list carries sub-types, so the sub-type list stays empty and hidden.
        ComboBox_SFPSubType.Items.Clear()
        Label_SubType.Visible = False
        ComboBox_SFPSubType.Visible = False
        Label_SFPAutoCodingMessage.Text = ""
        ProgressBar1.Visible = False
    End Sub

    Private Sub ComboBox_SFPSubType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_SFPSubType.SelectedIndexChanged
        Label_SFPAutoCodingMessage.Text = ""
    End Sub

    ''' <summary>
    ''' Codes the inserted SFP as the chosen type: its vendor name (A0h bytes 20-35) and CC_BASE
    ''' (byte 63, over bytes 0-62).
    ''' </summary>
    Private Sub Button_Proceed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Proceed.Click
        If DetectDeviceInserted() = 0 Then
            Label_SFPAutoCodingMessage.Text = "No SFP Device Inserted..."
            Return
        End If
        ShowWriting(True)
        Dim page() As Byte = Wrapper_AccessDevice(V2SFPID, V2READ, V2SFPMEMORYPAGEA0, 0, 0, 0, 0)
        If page(256) <> 1 Then
            ShowWriting(False)
            Label_SFPAutoCodingMessage.Text = "READING DEVICE FAILED..."
            Return
        End If
        PutTypeName(page, 20, ComboBox_SelectSFPType.Text)
        page(63) = CheckCode(page, 0, 62)
        WriteCodedBytes(V2SFPID, page, Enumerable.Range(20, 16).Concat({63}), ProgressBar1, LabelProgress)
        ShowWriting(False)
        Label_SFPAutoCodingMessage.Text = "Coding complete..."
    End Sub

    ''' <summary>
    ''' Shows the progress controls in place of the type label while a write runs, and hides them
    ''' again after it.
    ''' </summary>
    Private Sub ShowWriting(ByVal writing As Boolean)
        Button_Proceed.Enabled = Not writing
        Label_SelectSFPType.Visible = Not writing
        For Each progressControl As Control In {Label_WritingInProgress, Label1, Label2, ProgressBar1, LabelProgress}
            progressControl.Visible = writing
            progressControl.Refresh()
        Next
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Puts a type name into a 16-byte ASCII field of a page: without its leading ".", cut or
    ''' padded with spaces.
    ''' </summary>
    Friend Shared Sub PutTypeName(ByVal page() As Byte, ByVal offset As Integer, ByVal typeName As String)
        System.Text.Encoding.ASCII.GetBytes(typeName.TrimStart("."c).PadRight(16).Substring(0, 16), 0, 16, page, offset)
    End Sub

    ''' <summary>
    ''' A check code byte: the low byte of the sum of the page's bytes first to last.
    ''' </summary>
    Friend Shared Function CheckCode(ByVal page() As Byte, ByVal first As Integer, ByVal last As Integer) As Byte
        Dim sum As Integer = 0
        For i As Integer = first To last
            sum += page(i)
        Next
        Return sum And &HFF
    End Function

    ''' <summary>
    ''' Writes the page's bytes at the given addresses one at a time, the bar and its label showing
    ''' the address being written.
    ''' </summary>
    Friend Shared Sub WriteCodedBytes(ByVal devID As Byte, ByVal page() As Byte, ByVal addresses As IEnumerable(Of Integer), ByVal bar As ProgressBar, ByVal progressLabel As Label)
        For Each address As Integer In addresses
            bar.Value = address
            progressLabel.Text = address.ToString()
            bar.Refresh()
            progressLabel.Refresh()
            Wrapper_AccessDevice(devID, V2WRITE, V2SFPMEMORYPAGEA0, 0, address, page(address), 0)
        Next
    End Sub

End Class
