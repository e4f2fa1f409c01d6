Imports System.ServiceModel
Imports System.IO.Ports


Partial Public Class QSFPDropDown
    Inherits System.Windows.Forms.Form

    Private Sub ComboBox_SelectSFPType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_SelectSFPType.SelectedIndexChanged
        '===================ComboType 'Juniper 40G' Indicates QSFP Sub Forms ================================
        If ComboBox_SelectSFPType.Text = "Juniper 40G" Then
            ' Clearing first keeps the four entries from being added again each time Juniper 40G
            ' is reselected.
            ComboBox_QSFPSubType.Items.Clear()
            ComboBox_QSFPSubType.Items.Add("40G PSR (4x10G)")
            ComboBox_QSFPSubType.Items.Add("40G PLR (4x10G)")
            ComboBox_QSFPSubType.Items.Add("40G LR (1x40G)")
            ComboBox_QSFPSubType.Items.Add("40G ER (1x40G)")
            ' Index 0 selects "40G PSR (4x10G)", so a sub-type is always set as soon as the list
            ' appears.
            ComboBox_QSFPSubType.SelectedIndex = 0
            Label_SubType.Visible = True
            ComboBox_QSFPSubType.Visible = True
            Label1.Text = ""
            Label2.Text = ""
        ElseIf ComboBox_SelectSFPType.Text = "Arista Networks" Or ComboBox_SelectSFPType.Text = "Ciena" Or _
               ComboBox_SelectSFPType.Text = "Cisco" Or ComboBox_SelectSFPType.Text = "Dell" Or _
               ComboBox_SelectSFPType.Text = "Extreme" Or ComboBox_SelectSFPType.Text = "Fortinet" Or _
               ComboBox_SelectSFPType.Text = "GigaMon" Or ComboBox_SelectSFPType.Text = "HP/H3C" Or _
               ComboBox_SelectSFPType.Text = "Intel" Or ComboBox_SelectSFPType.Text = "Juniper 100G" Or _
               ComboBox_SelectSFPType.Text = "Mellanox" Or ComboBox_SelectSFPType.Text = "Nokia" Or _
               ComboBox_SelectSFPType.Text = "Ruckus" Or _
              ComboBox_SelectSFPType.Text = ".Adtran" Or ComboBox_SelectSFPType.Text = ".Anritsu" Or _
              ComboBox_SelectSFPType.Text = ".ATI" Or ComboBox_SelectSFPType.Text = ".Cyan" Or _
              ComboBox_SelectSFPType.Text = ".Ericsson" Or ComboBox_SelectSFPType.Text = ".Force 10" Or _
              ComboBox_SelectSFPType.Text = ".HuaWei" Or ComboBox_SelectSFPType.Text = ".JDSU" Or _
              ComboBox_SelectSFPType.Text = ".Lantronics" Or ComboBox_SelectSFPType.Text = ".Netscout" Or _
              ComboBox_SelectSFPType.Text = ".Nortel Networks" Or ComboBox_SelectSFPType.Text = ".Palo Alto" Or _
              ComboBox_SelectSFPType.Text = ".RAD" Or ComboBox_SelectSFPType.Text = ".Tellabs" Or _
                ComboBox_SelectSFPType.Text = ".VSS Monitoring" Then
            ' Emptying the hidden list means no Juniper 40G sub-type is left selected for other
            ' vendors.
            ComboBox_QSFPSubType.Items.Clear()

            Label_SubType.Visible = False
            ComboBox_QSFPSubType.Visible = False
            Label1.Text = ""
            Label2.Text = ""

        End If
        ' This runs for every selection, matched or not. Text in neither branch, such as an
        ' unlisted vendor, hides only the progress bar and leaves the sub-type list and labels as
        ' they were.
        ProgressBar1.Visible = False




    End Sub

    ''' <summary>
    ''' Returns 1 when the wrapper reports a module on the QSFP detection target, otherwise 0.
    ''' </summary>
    Public Function DetectDeviceInserted() As Byte
        If DLLWrapper.Wrapper_DetectDeviceInserted(GlobalVars.DETECT_QSFP) = True Then
            Return 1
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Draws the items of both lists as SFPDropDownOptions' lists are drawn: white text on the dark
    ''' back colour set on load.
    ''' </summary>
    Private Sub ComboBox_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ComboBox_SelectSFPType.DrawItem, ComboBox_QSFPSubType.DrawItem
        Dim list As ComboBox = sender
        Dim myBrush As Brush = Brushes.White
        Dim i As Integer
        ' Index is -1 when no item is selected; item 0 is drawn instead, and no text when the list
        ' is empty (the emptied sub-type list is still painted).
        If e.Index >= 0 Then
            i = e.Index
        Else
            i = 0
        End If
        e.DrawBackground()  'Draw the background of the ComboBox control for each item.
        If i < list.Items.Count Then e.Graphics.DrawString(list.Items(i).ToString(), e.Font, myBrush, e.Bounds, StringFormat.GenericDefault) 'Draw the current item text
        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' Codes the inserted QSFP as the chosen type on upper page 00h: its vendor name (bytes
    ''' 148-163), the sub-type as vendor PN (bytes 168-183) while the sub-type list shows, and
    ''' CC_BASE (byte 191, over bytes 128-190).
    ''' </summary>
    Private Sub Button_Proceed_Click(sender As Object, e As EventArgs) Handles Button_Proceed.Click
        If DetectDeviceInserted() = 0 Then
            Label_XFPAutoCodingMessage.Text = "No QSFP Device Inserted..."
            Return
        End If
        ShowWriting(True)
        Wrapper_SetQSFPPageNumber(0)
        Dim page() As Byte = Wrapper_AccessDevice(V2QSFPID, V2READ, 0, 0, 0, 0, 0)
        Dim failure As String = ""
        If page(256) <> 1 Then
            failure = "READING DEVICE FAILED..."
        ElseIf page(128) = &H18 Then
            failure = "Device Inserted is QSFP-DD, not QSFP..."
        End If
        If failure <> "" Then
            ShowWriting(False)
            Label_XFPAutoCodingMessage.Text = failure
            Return
        End If
        Dim addresses As IEnumerable(Of Integer) = Enumerable.Range(148, 16)
        SFPDropDownOptions.PutTypeName(page, 148, ComboBox_SelectSFPType.Text)
        If ComboBox_QSFPSubType.Visible Then
            SFPDropDownOptions.PutTypeName(page, 168, ComboBox_QSFPSubType.Text)
            addresses = addresses.Concat(Enumerable.Range(168, 16))
        End If
        page(191) = SFPDropDownOptions.CheckCode(page, 128, 190)
        SFPDropDownOptions.WriteCodedBytes(V2QSFPID, page, addresses.Concat({191}), ProgressBar1, LabelProgress)
        ShowWriting(False)
        Label_XFPAutoCodingMessage.Text = "Coding complete..."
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

End Class
