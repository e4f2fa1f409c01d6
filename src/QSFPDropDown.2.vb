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

End Class
