''' <summary>
''' On load, asks the user to confirm; on Yes it calls Update_LogIn_OutTime with False, exits the
''' application, then kills the current process.
''' </summary>
Public Class FrmExit

    Private Sub FrmExit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If MsgBox("Are You Sure!!! you want to exit application.", MsgBoxStyle.YesNo, "Exit Application!!!") = MsgBoxResult.Yes Then
            Call Update_LogIn_OutTime(False)
            Application.Exit()
            System.Diagnostics.Process.GetCurrentProcess.Kill()
        End If
    End Sub


End Class
