' Esc on the main window: it closes the open child form, and once none is left asks
' whether to exit (answered No here, as Yes ends the program).
Imports POS_VelraTec

Public Class MainWindowEscTests

    <Fact>
    Public Sub EscClosesTheChildThenAsksToExit()
        ProgramDomain.Pos.Run(AddressOf EscClosesTheChildThenAsksToExitBody)
    End Sub

    ''' <summary>Presses Esc on the main window, whose own KeyDown handler (KeyPreview) takes it.</summary>
    Private Shared Sub PressEsc(main As FrmMDINew)
        ProgramDomain.Ui(Sub() Raise(main, "OnKeyDown", New KeyEventArgs(Keys.Escape)))
    End Sub

    ''' <summary>Other tests may leave forms, the search panel or the keep-open flag behind.</summary>
    Private Shared Sub CloseAll(main As FrmMDINew)
        ProgramDomain.Ui(Sub()
                             For Each f In main.MdiChildren
                                 f.Dispose()
                             Next
                             main.PnlSearching.Visible = False
                             NotClose_ActiveFrm = False
                         End Sub)
    End Sub

    Private Shared Sub EscClosesTheChildThenAsksToExitBody()
        ProgramDomain.Check(Sub()
                                Dim main = PosSession.Mdi()
                                CloseAll(main)
                                ' Masters > Bank Master.
                                ProgramDomain.Ui(Sub() main.CategoryMasterToolStripMenuItem.PerformClick())
                                Assert.Equal(1, ProgramDomain.Ui(Function() main.MdiChildren.Count(Function(f) TypeOf f Is FrmBankMaster)))

                                PressEsc(main)
                                Assert.Empty(ProgramDomain.Ui(Function() main.MdiChildren))

                                ProgramDomain.Messages.Clear()
                                ProgramDomain.Answers.Enqueue("No")
                                PressEsc(main)
                                Assert.Contains("Are You Sure!!! you want to exit application.", ProgramDomain.Messages)
                            End Sub)
    End Sub

    <Fact>
    Public Sub EscAfterAChildClosedItselfAsksToExit()
        ProgramDomain.Pos.Run(AddressOf EscAfterAChildClosedItselfAsksToExitBody)
    End Sub

    ''' <summary>Wallet > Payment Request (its party box shows the search panel) closed by
    ''' its Cancel: the first Esc hides the search panel, the next asks whether to exit.</summary>
    Private Shared Sub EscAfterAChildClosedItselfAsksToExitBody()
        ProgramDomain.Check(Sub()
                                Dim main = PosSession.Mdi()
                                CloseAll(main)
                                Dim f = OpenFromMenu("FrmPaymentRequest")
                                ProgramDomain.Ui(Sub() CType(f.Controls.Find("BtnCancel", True).First(), Button).PerformClick())
                                Assert.Empty(ProgramDomain.Ui(Function() main.MdiChildren))

                                ProgramDomain.Messages.Clear()
                                ProgramDomain.Answers.Enqueue("No")
                                PressEsc(main)
                                PressEsc(main)
                                Assert.Contains("Are You Sure!!! you want to exit application.", ProgramDomain.Messages)
                            End Sub)
    End Sub
End Class
