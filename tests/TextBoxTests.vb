' The key filters and Enter handling of NewTexBoxControl's text box, run behind its licence check.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test gets a fresh instance, so the constructor writes the setting again before every test.
''' That way the boxes built in a test find it, even after the registration test has deleted and
''' restored it.
''' </summary>
Public Class TextBoxTests

    Public Sub New()
        ' Registered as FrmLoginWindow's constructor registers it.
        SaveSetting("WindowXp1.0", "Parameters", "SC", "ax100x10")
    End Sub

    ''' <summary>
    ''' Simulates one keystroke: the box's key filter runs first, and the character is appended only
    ''' if the filter left it unhandled. Returns True when the key was accepted. For example, 'a' in
    ''' a Numeric box is handled, so the text stays empty and the call returns False.
    ''' </summary>
    Private Shared Function Typed(box As NewTexBoxControl.DORDETIXTextBox, key As Char) As Boolean
        Dim e As New KeyPressEventArgs(key)
        Raise(box, "OnKeyPress", e)
        If Not e.Handled Then box.AppendText(key)
        Return Not e.Handled
    End Function

    <Fact>
    Public Sub Numeric_refuses_a_letter_and_takes_digits()
        Dim box As New NewTexBoxControl.DORDETIXTextBox With {.DataStyle = NewTexBoxControl.DORDETIXTextBox.DataStayles.Numeric}
        Assert.False(Typed(box, "a"c))
        ' Numeric refuses the decimal point as well, unlike FloatingPoint below.
        Assert.False(Typed(box, "."c))
        Assert.True(Typed(box, "7"c))
        Assert.Equal("7", box.Text)
    End Sub

    <Fact>
    Public Sub FloatingPoint_takes_one_decimal_point_only()
        Dim box As New NewTexBoxControl.DORDETIXTextBox With {.DataStyle = NewTexBoxControl.DORDETIXTextBox.DataStayles.FloatingPoint}
        ' The second '.' is refused because the text already holds one, so "12.5." leaves "12.5".
        For Each c As Char In "12.5."
            Typed(box, c)
        Next
        Assert.False(Typed(box, "x"c))
        Assert.Equal("12.5", box.Text)
    End Sub

    <Fact>
    Public Sub Email_takes_one_at_sign()
        Dim box As New NewTexBoxControl.DORDETIXTextBox With {.DataStyle = NewTexBoxControl.DORDETIXTextBox.DataStayles.Email}
        ' The second '@' is refused but the later 'd' is accepted, giving "a.b@cd"; a space is
        ' refused outright.
        For Each c As Char In "a.b@c@d"
            Typed(box, c)
        Next
        Assert.False(Typed(box, " "c))
        Assert.Equal("a.b@cd", box.Text)
    End Sub

    <Fact>
    Public Sub Enter_moves_on_only_when_ERequired_is_yes()
        Dim frm As New Form
        Dim first As New NewTexBoxControl.DORDETIXTextBox With {.ERequired = NewTexBoxControl.DORDETIXTextBox.EnterRequired.yes}
        Dim second As New NewTexBoxControl.DORDETIXTextBox With {.Top = 40, .ERequired = NewTexBoxControl.DORDETIXTextBox.EnterRequired.no}
        frm.Controls.AddRange(New Control() {first, second})
        Dim focusAfter As New List(Of Control)
        ' The keys go through the application's own message loop, as they do in the program.
        Dim steps As New Queue(Of Action)({
            Sub() first.Focus(),
            Sub() PressEnter(first),
            Sub() focusAfter.Add(frm.ActiveControl),
            Sub() PressEnter(second),
            Sub() focusAfter.Add(frm.ActiveControl),
            Sub() frm.Close()})
        ' One step runs per tick, 150 ms apart and only after Shown, so each focus change is
        ' processed before the next step reads ActiveControl.
        Dim tmr As New Timer With {.Interval = 150}
        AddHandler tmr.Tick, Sub() steps.Dequeue()()
        AddHandler frm.Shown, Sub() tmr.Start()
        Application.Run(frm)
        tmr.Dispose()
        ' Enter on the "yes" box moves focus to the second box. Enter on the "no" box leaves focus
        ' there, so both readings are the second box.
        Assert.Equal(New Control() {second, second}, focusAfter.ToArray())
    End Sub

    Private Shared Sub PressEnter(box As Control)
        Raise(box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    <Fact>
    Public Sub Without_registration_the_box_disposes_itself()
        DeleteSetting("WindowXp1.0", "Parameters", "SC")
        Try
            Dim box As New NewTexBoxControl.DORDETIXTextBox
            ' Without the setting, the constructor disposes the box at once.
            Assert.True(box.IsDisposed)
        Finally
            ' Restored in Finally so the other tests still find the setting if the assertion
            ' fails.
            SaveSetting("WindowXp1.0", "Parameters", "SC", "ax100x10")
        End Try
        Assert.False(New NewTexBoxControl.DORDETIXTextBox().IsDisposed)
    End Sub
End Class
