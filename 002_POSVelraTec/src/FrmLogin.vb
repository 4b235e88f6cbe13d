''' <summary>
''' Runs a startup sequence on two timers. One timer blinks five prompt labels in a six-second cycle
''' taken from the clock's second. The other adds one to a counter label on each tick and uses that
''' count as its own interval. Once the interval passes 200 ms, that timer pauses the blinking,
''' loads the DSN info, the server date and the master tables one time, marks the load label done,
''' and restarts the blinking. The login button opens the MDI form, and Escape closes this form.
''' </summary>
Public Class FrmLogin
    Private Sv_TblNm As String = "M_StateDivMaster"
    Private Sv_TempTblNm As String = "TempStateDivMaster"
    Private Sv_DisFld As String = "StateName"
    Private Sv_ValFld As String = "StateCode"
    Dim i As Integer
    ''' <summary>
    ''' Stays "N" until the loads in Timer1_Tick have run, then becomes "Y" so they never repeat.
    ''' </summary>
    Private Done_ As String = "N"

    Private Sub FrmLogin_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FrmLogin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select

    End Sub

    Private Sub FrmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '******For Showing Comapny Name & Updated msg in order******

        TmrShowUpdateMsg.Start()
        Timer1.Start()


    End Sub


    Private Sub Show_N_Hide_Prompt()
        Dim LblVis1 As Boolean
        Dim LblVis2 As Boolean
        Dim LblVis3 As Boolean
        Dim LblVis4 As Boolean
        Dim LblVis5 As Boolean

        ' The second mod 6 picks the step. At 0 all five labels show, at 1 all hide, and at 2 to 5
        ' the first one to four labels show. For example, at second 14, 14 mod 6 = 2, so only
        ' Lbl01 shows.
        If TimeOfDay.Second Mod 6 = 0 Then
            LblVis1 = True
            LblVis2 = True
            LblVis3 = True
            LblVis4 = True
            LblVis5 = True
        ElseIf TimeOfDay.Second Mod 6 = 1 Then
            LblVis1 = False
            LblVis2 = False
            LblVis3 = False
            LblVis4 = False
            LblVis5 = False
        ElseIf TimeOfDay.Second Mod 6 = 2 Then
            LblVis1 = True
            LblVis2 = False
            LblVis3 = False
            LblVis4 = False
            LblVis5 = False
        ElseIf TimeOfDay.Second Mod 6 = 3 Then
            LblVis1 = True
            LblVis2 = True
            LblVis3 = False
            LblVis4 = False
            LblVis5 = False
        ElseIf TimeOfDay.Second Mod 6 = 4 Then
            LblVis1 = True
            LblVis2 = True
            LblVis3 = True
            LblVis4 = False
            LblVis5 = False
        ElseIf TimeOfDay.Second Mod 6 = 5 Then
            LblVis1 = True
            LblVis2 = True
            LblVis3 = True
            LblVis4 = True
            LblVis5 = False

        End If

        Lbl01.Visible = LblVis1
        Lbl02.Visible = LblVis2
        Lbl03.Visible = LblVis3
        Lbl04.Visible = LblVis4
        Lbl05.Visible = LblVis5
    End Sub

    Private Sub TmrShowUpdateMsg_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrShowUpdateMsg.Tick
        Show_N_Hide_Prompt()
    End Sub

    Private Sub BtnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLogin.Click
        FrmMDINew.Show()


    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If (Timer1.Interval > 200) And (Done_ = "N") Then

            ' Blinking is stopped while the loads run and started again afterwards.
            TmrShowUpdateMsg.Stop()
            Call Get_DSNInfo()
            Call Get_ServerDate()
            Call Load_MasterTables()
            LblLoadData.Text = Trim(LblLoadData.Text) + " ..DONE"
            Done_ = "Y"
            TmrShowUpdateMsg.Start()
        End If

        ' The counter text is read back as the next interval, so each tick comes 1 ms later than
        ' the last. For example, a count of 200 becomes an interval of 201, which passes the check
        ' on the next tick.
        LblTmr.Text += 1

        Timer1.Interval = CInt(LblTmr.Text)
    End Sub
End Class
