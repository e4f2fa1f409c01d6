' Shows a progress dialog whose bar, number label and caption can be driven from any thread.
' UpdateProgress and Close check InvokeRequired. Off the UI thread they queue UpdateDelegateImpl
' or CloseDelegateImpl with BeginInvoke, which returns without waiting; on the UI thread they do
' the work directly.
Imports System.Drawing.Drawing2D

Public Class ProgressDialog

#Region "Delegates"
    Public Delegate Sub DelegateUpdate(ByVal progress As Integer)
    ''' <summary>
    ''' ByRef matches the CloseDelegateImpl signature; the form itself is passed in the argument
    ''' array.
    ''' </summary>
    Public Delegate Sub DelegateClose(ByRef dialog As Form)
#End Region

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#Region "Update Progress"
    Public Sub UpdateProgress(ByVal progress As Integer)
        If (Me.ProgressBar1.InvokeRequired) Then
            ' BeginInvoke queues the update on the bar's owning thread and returns at once, so a
            ' worker reporting often is never blocked; queued updates run in the order posted.
            Me.ProgressBar1.BeginInvoke(New DelegateUpdate(AddressOf UpdateDelegateImpl), New Object() {(progress)})
        Else
            UpdateDelegateImpl(progress)
        End If
    End Sub
#End Region


#Region "Close"
    ''' <summary>
    ''' Declared without Overrides, so it hides Form.Close only for callers typed as ProgressDialog.
    ''' </summary>
    Public Sub Close()
        If (Me.InvokeRequired) Then
            Me.BeginInvoke(New DelegateClose(AddressOf CloseDelegateImpl), New Object() {(Me)})
        Else
            MyBase.Close()
        End If
    End Sub

#End Region

#Region "Update Delegate"
    Public Sub UpdateDelegateImpl(ByVal progress As Integer)

        ' The value must lie within the bar's Minimum to Maximum range, or ProgressBar throws
        ' ArgumentOutOfRangeException.
        Me.ProgressBar1.Value = progress

        Me.LabelProgress.Text = ""
        ' Concatenating with an empty string turns the integer into text, e.g. 42 becomes "42".
        Me.LabelProgress.Text = progress & ""
        If (Me.ProgressBar1.Value < 1) Then
            Me.Label1.Text = "Writing Data..."
        End If

    End Sub
#End Region

#Region "Close Delegate"
    Public Sub CloseDelegateImpl(ByRef dialog As Form)
        ' dialog is typed as Form, so this calls Form.Close rather than ProgressDialog.Close and
        ' does not go through the InvokeRequired check again.
        dialog.Close()
    End Sub
#End Region
   
    Private Sub ProgressDialog_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub ProgressDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Label1.ForeColor = System.Drawing.ColorTranslator.FromHtml("#ffffff")
        Me.Label2.ForeColor = System.Drawing.ColorTranslator.FromHtml("#ffffff")
        Me.LabelProgress.ForeColor = System.Drawing.ColorTranslator.FromHtml("#bfc2c2")
        Me.Label7.Text = GlobalVars.VersionNumber
    End Sub
End Class
