' Shows this dialog centred over an owner form and disables that form until CloseRTN re-enables
' it, so StartRTN must run before CloseRTN.
Imports System.Windows.Forms
Public Class ProgressDLG
    Dim MasterForm As Form
    Public Sub StartRTN(ByRef wForm As Form)
        MasterForm = wForm
        wForm.AddOwnedForm(Me)

        Me.Left = CInt(wForm.Left + wForm.Width / 2 - Me.Width / 2)
        Me.Top = CInt(wForm.Top + wForm.Height / 2 - Me.Height / 2)
        Me.Refresh()
        ' The dialog is shown only when the bar's maximum is at least 100, but the owner is
        ' disabled either way.
        If ProgressBar1.Maximum >= 100 Then Me.Show()
        MasterForm.Enabled = False
    End Sub
    Public Sub CloseRTN()
        MasterForm.Enabled = True
        Me.Close()
    End Sub
End Class
