' Extends a text box that filters typed characters by a chosen data style, recolors itself as
' focus changes, and moves focus with the arrow and Enter keys. The constructor first reads two
' saved settings. Unless either one matches a fixed code, it disposes the control and returns
' before designer initialization. KeyPress works from DataStyle, the focus handlers use the color
' properties and DRequired, and KeyDown uses ERequired. Properties only store values that the
' handlers read at event time, so a change takes effect on the next key or focus event.
Partial Public Class DORDETIXTextBox

    Public Sub New()
        MyBase.New()
        ' GetSetting reads the VB application-settings store under the given application and
        ' section names; a key that was never saved yields an empty string, which fails the
        ' comparison below.
        Dim strCode As String = GetSetting("WindowXp1.0", "Parameters", "SC")
        Dim strCode1 As String = GetSetting("WindowXp1.0", "Parameters", "SC1")
        ' Either SC1 or SC matching the fixed code is enough; only when both differ are
        ' InitializeComponent and the font setup skipped.
        If strCode1 <> "ax100x10" Then
            If strCode <> "ax100x10" Then
                Try
                    MyBase.Dispose(True)
                Catch ex As Exception
                    MsgBox(" Control is Not Registered..... Please contact DORDETIX visit dordetix.co.in", 0, vbNullString)
                End Try
                Exit Sub
            End If
        End If

        'Control is Registred 

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.Font = New System.Drawing.Font("Verdana", 9, FontStyle.Regular)

    End Sub

    Public Enum DataStayles
        All
        Alphabatic
        Numeric
        FloatingPoint
        AlphaNumeric
        Email
    End Enum
    Public Enum DataFontCase
        UpperCase
        LowerCase
    End Enum
    ''' <summary>
    ''' clr is painted on GotFocus and clr1 on LostFocus; clr2 is only stored and returned through
    ''' MyTextBoxColor.
    ''' </summary>
    Dim clr As System.Drawing.Color
    Dim clr1 As System.Drawing.Color
    Dim clr2 As System.Drawing.Color
    Dim strSecurityCode As String
    Dim mVarDataType As DataStayles
    Dim mvarFontStyle As DataFontCase
    Dim mVarDataR As DataRequired
    Public Property DataStyle() As DataStayles
        Get
            DataStyle = mVarDataType
        End Get
        Set(ByVal Value As DataStayles)
            mVarDataType = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting e.Handled to True drops the keystroke, while the default False lets it through.
    ''' DataStyle All has no case here, so every key passes, and All is the enum's default value.
    ''' </summary>
    Private Sub DORDETIXTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim Ax As Integer
        Select Case mVarDataType

            Case DataStayles.Alphabatic
                ' Outside the ASCII letter ranges only period, backspace and space are let
                ' through; every letter passes.
                If ((Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) = False) And _
                   ((Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) = False) Then
                    If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 32 Then
                        e.Handled = False
                    Else
                        e.Handled = True
                    End If


                Else
                    e.Handled = False
                End If

            ' Only digits and backspace pass, so no minus sign or decimal point can be typed.
            Case DataStayles.Numeric
                If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Or Asc(e.KeyChar) = 8 Then
                    e.Handled = False

                Else
                    e.Handled = True
                End If

            Case DataStayles.FloatingPoint
                ' An empty box is made editable again before the key is checked.
                If Me.Text = "" Then
                    Me.ReadOnly = False
                    Ax = 0
                End If
                ' For non-digits, backspace and carriage return fall through with Handled still
                ' False; any key other than those and the period is dropped.
                If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) = False Then
                    If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 13 Then
                        If Asc(e.KeyChar) = 46 Then
                            ' InStr is 1-based, so Ax is the zero-based index just after an
                            ' existing period. With text "12.5", Ax is 3, giving SelectionStart 3
                            ' and SelectionLength 1, which selects "5" while the second period is
                            ' dropped.
                            Ax = InStr(Me.Text, ".")
                            If Ax = 0 Then
                                e.Handled = False
                            Else
                                Me.SelectionStart = Ax
                                Me.SelectionLength = Me.Text.Length - Ax
                                e.Handled = True

                            End If

                        End If
                    Else
                        e.Handled = True
                    End If
                Else
                    If Asc(e.KeyChar) = 46 Then
                        If Ax = 0 Then
                            e.Handled = False
                        Else
                            e.Handled = True
                        End If
                    End If
                    ' Digits always pass, whatever the preceding check set.
                    e.Handled = False

                End If

            Case DataStayles.AlphaNumeric
                ' Codes 44 to 58 cover comma, hyphen, period, slash, the digits and colon. These
                ' and the letters pass, and the checks below re-admit backspace, space, underscore
                ' and parentheses.
                If ((Asc(e.KeyChar) >= 44 And Asc(e.KeyChar) <= 58) = False) And _
                   ((Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) = False) And _
                   ((Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) = False) Then

                    e.Handled = True
                End If

                If Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 32 Then
                    e.Handled = False
                End If

                If Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 40 Or Asc(e.KeyChar) = 41 Then
                    e.Handled = False
                End If

            Case DataStayles.Email
                If ((Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) = False) And _
                    ((Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) = False) And _
                    ((Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) = False) Then
                    e.Handled = True
                    If Asc(e.KeyChar) = 8 Then
                        e.Handled = False
                    End If
                    ' Only one @ is allowed: with "ab@c" already typed, InStr returns 3 and the
                    ' new @ is dropped.
                    If Asc(e.KeyChar) = 64 Then
                        Dim str
                        str = InStr(Me.Text, "@")
                        If str = 0 Then
                            e.Handled = False
                        Else
                            e.Handled = True
                        End If

                    End If
                    ' Period, underscore and hyphen pass at any position, with no limit on
                    ' repeats.
                    If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 45 Then
                        e.Handled = False
                    End If
                Else
                    e.Handled = False
                End If

        End Select

    End Sub


    Public Property SecurityCode() As String
        Get
            SecurityCode = strSecurityCode
        End Get
        Set(ByVal Value As String)
            strSecurityCode = Value
        End Set
    End Property

    Public Overloads Property EnterColor() As System.Drawing.Color
        Get
            EnterColor = clr

        End Get
        Set(ByVal Value As System.Drawing.Color)
            clr = Value
        End Set

    End Property
    Public Enum DataRequired
        Yes
        No
    End Enum
    Public Property DRequired() As DataRequired
        Get
            DRequired = mVarDataR
        End Get
        Set(ByVal Value As DataRequired)
            mVarDataR = Value
        End Set
    End Property
    Dim mVarDataEnter As EnterRequired
    Public Enum EnterRequired
        yes
        no
    End Enum
    Public Property ERequired() As EnterRequired
        Get
            ERequired = mVarDataEnter
        End Get
        Set(ByVal Value As EnterRequired)
            mVarDataEnter = Value
        End Set
    End Property
    Property LeaveColor() As System.Drawing.Color
        Get
            LeaveColor = clr1
        End Get
        Set(ByVal Value As System.Drawing.Color)
            clr1 = Value
        End Set
    End Property
    Public Property MyTextBoxColor() As System.Drawing.Color
        Get
            MyTextBoxColor = clr2
        End Get
        Set(ByVal Value As System.Drawing.Color)
            clr2 = Value
        End Set
    End Property
    Dim mVarText As String
    Public Property MyText() As String
        Get
            MyText = mVarText
        End Get
        Set(ByVal Value As String)
            mVarText = Value
        End Set
    End Property

    Private Sub DORDETIXTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        Me.BackColor = clr
    End Sub
    ''' <summary>
    ''' Leave and LostFocus both set BackColor, so the color left after focus moves depends on which
    ''' of the two runs last.
    ''' </summary>
    Private Sub DORDETIXTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        Me.BackColor = clr1
    End Sub
    Private Sub DORDETIXTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        ' When DRequired is No, Leave leaves BackColor unchanged.
        If mVarDataR = DataRequired.Yes Then
            If Me.Text = Trim("") Then
                Me.BackColor = Color.LightSteelBlue
                ' An empty required field is painted LightSteelBlue.
            Else
                ' A filled required field turns white regardless of LeaveColor.
                Me.BackColor = Color.White
            End If
        End If
    End Sub
    Private Sub DORDETIXTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If mVarDataEnter = EnterRequired.yes Then
            If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
                ' SendKeys sends Tab to the active window, moving focus to the next control in tab
                ' order; Down and Enter do this only when ERequired is yes.
                System.Windows.Forms.SendKeys.Send("{Tab}")
            End If
        End If
        ' Up sends Shift+Tab whatever ERequired is, moving focus to the previous control.
        If e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.Send("+{Tab}")
        End If

    End Sub
    Private Sub DORDETIXTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Validating
    End Sub

End Class
