' Turns key presses on this function dialog into the same actions as its buttons, and opens help
' topics. Escape and Enter reuse the cancel and OK click handlers. F2 to F9 call the data, operand
' and bit page handlers, with Ctrl and Shift choosing between browse, write-symbol and
' save-comment. F11 opens a fixed help topic. F12 picks a topic from the name or numeric code of
' the selected ladder function, FunzioniLadder(IdFun), and from Terminale.LadderInterpretato.
' Option Compare Text makes every Nome comparison below case-insensitive, so "jmp" matches "JMP".
Option Compare Text

Imports System.Drawing.Imaging

Partial Public Class frmFunzione
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Variabili"
#End Region

#Region "Controlli"
#End Region

#Region "Eventi Controlli"
    ''' <summary>
    ''' One Select Case on e.KeyCode calls the click handlers directly. The KeyEventArgs is passed
    ''' on as their EventArgs, and the sender is swapped for the button the handler would normally
    ''' receive. Keys not listed fall through with no action.
    ''' </summary>
    Private Sub frmFunzione_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape 'Chiudo la form
                ' Escape goes through the cancel button's handler, so whatever closing logic that
                ' handler has also runs for the keyboard.
                btnAnnulla_Click(sender, e)

            Case Keys.Enter 'Chiudo la form
                ' Enter takes the same path as clicking OK.
                btnOK_Click(sender, e)

            Case Keys.F2 'Objects page
                ' F2 does nothing unless the data tab is the selected page of TabDato_0.
                If TabDato_0.SelectedTab Is TabDATA_0 Then
                    ' Ctrl is tested before Shift. So Ctrl+F2 and Ctrl+Shift+F2 both write the
                    ' symbol, Shift+F2 alone saves the comment, and plain F2 browses.
                    If e.Control Then '+CTRL
                        ' The sender is the button of slot 0. The shared handlers
                        ' btnScriviSimb_Click, btnSalvaComm_Click and btnSfogliaDati_Click get
                        ' buttons _0 to _3 from F2 to F5.
                        btnScriviSimb_Click(btnScriviSimb_0, e)
                    ElseIf e.Shift Then
                        btnSalvaComm_Click(btnSalvaComm_0, e)
                    Else
                        btnSfogliaDati_Click(btnSfogliaDati_0, e)
                    End If
                End If

            ' F3 to F5 repeat F2's modifier pattern for slots 1 to 3. They test no selected tab,
            ' so they act whatever page is shown.
            Case Keys.F3 'Objects page
                If e.Control Then '+CTRL
                    btnScriviSimb_Click(btnScriviSimb_1, e)
                ElseIf e.Shift Then
                    btnSalvaComm_Click(btnSalvaComm_1, e)
                Else
                    btnSfogliaDati_Click(btnSfogliaDati_1, e)
                End If

            Case Keys.F4 'Objects page
                If e.Control Then '+CTRL
                    btnScriviSimb_Click(btnScriviSimb_2, e)
                ElseIf e.Shift Then
                    btnSalvaComm_Click(btnSalvaComm_2, e)
                Else
                    btnSfogliaDati_Click(btnSfogliaDati_2, e)
                End If

            Case Keys.F5 'Objects page
                If e.Control Then '+CTRL
                    btnScriviSimb_Click(btnScriviSimb_3, e)
                ElseIf e.Shift Then
                    btnSalvaComm_Click(btnSalvaComm_3, e)
                Else
                    btnSfogliaDati_Click(btnSfogliaDati_3, e)
                End If

            Case Keys.F6 'Operand page
                ' F6 acts only while the operand tab is selected. It uses the operand page's own
                ' handlers, with the same Ctrl, then Shift, then plain order as F2.
                If TabDato_0.SelectedTab Is TabOperand_0 Then
                    If e.Control Then '+CTRL
                        ScriviSimbolico_Click(btnScriviSimb, e)
                    ElseIf e.Shift Then
                        SalvaCommento_Click(btnSalvaComm, e)
                    Else
                        Sfoglia_Click(btnSfoglia, e)
                    End If
                End If

            Case Keys.F7 'Bit page
                ' F7, F8 and F9 each run one bit-page action and only on the bit tab. Modifiers
                ' are not tested, so Ctrl+F7 browses the same as F7.
                If TabDato_0.SelectedTab Is TabBit_0 Then
                    SfogliaBit_Click(btnSfogliaBit, e)
                End If

            Case Keys.F8 'Bit page
                If TabDato_0.SelectedTab Is TabBit_0 Then
                    ScriviSimbBIT_Click(btnScriviSimbBIT, e)
                End If

            Case Keys.F9 'Bit page
                If TabDato_0.SelectedTab Is TabBit_0 Then
                    SalvaCommBIT_Click(btnSalvaCommBIT, e)
                End If

            Case Keys.F11 'Help
                ' Help.ShowHelp sits in a Try. A failure shows a message box titled with
                ' ResourcesLang(112) and does not escape the key handler.
                Try
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "ladderwindowsdetails.htm") 'Visualizzo l'help
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case Keys.F12 'Help
                Try
                    ' The first branch that matches wins. Each branch passes the first topic when
                    ' Terminale.LadderInterpretato is True and the second when it is False. Name
                    ' tests placed above the code ranges take precedence, so a function named JMP
                    ' opens the JMP topic whatever its Codice.
                    If FunzioniLadder(IdFun).Nome = "JMP" _
                    OrElse FunzioniLadder(IdFun).Nome = "JMP_NOT" Then
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "JMPJMPNOT.htm", "JMPJMP_NOT.htm"))  'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "SBR" _
                    OrElse FunzioniLadder(IdFun).Nome = "ENDSBR" Then
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "SBRENDSBR1.htm", "SBRENDSBR.htm"))  'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "RFSH_INP" _
                    OrElse FunzioniLadder(IdFun).Nome = "RFSH_OUT" Then
                        ' Both arms of this If give the same topic, so LadderInterpretato does not
                        ' change the result for RFSH_INP and RFSH_OUT. The same holds further down
                        ' for LSHIFTB, the rotates, SCMP, the reset groups and FLUSH/SEND.
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "RFSH_INPRFSH_OUT.htm", "RFSH_INPRFSH_OUT.htm"))  'Visualizzo l'help

                    ElseIf CInt(FunzioniLadder(IdFun).Codice) >= 11 AndAlso CInt(FunzioniLadder(IdFun).Codice) <= 18 Then 'Operatori Matematici
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "ADDLADDSUBLSUBMULLMULDIVLDIV1.htm", "ADDLADDSUBLSUBMULLMULDIVLDIV.htm")) 'Visualizzo l'help

                    ElseIf CInt(FunzioniLadder(IdFun).Codice) >= 19 AndAlso CInt(FunzioniLadder(IdFun).Codice) <= 26 Then 'Operatori Matematici
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "EADDLEADDESUBLESUBEMULLEMULEDIV1.htm", "EADDLEADDESUBLESUBEMULLEMULEDIVL.htm")) 'Visualizzo l'help

                    ElseIf CInt(FunzioniLadder(IdFun).Codice) >= 27 AndAlso CInt(FunzioniLadder(IdFun).Codice) <= 30 Then 'Operatori Matematici
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "INCLINCDECLDEC1.htm", "INCLINCDECLDEC.htm")) 'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "BSET" OrElse FunzioniLadder(IdFun).Nome = "BCLR" _
                    OrElse FunzioniLadder(IdFun).Nome = "BRES" _
                    OrElse FunzioniLadder(IdFun).Nome = "BNOT" Then
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "BSETBCLRBNOT.htm", "BSETBRESBNOT.htm")) 'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "BTST" Then
                        ' BTST maps to a topic pair whose file names do not contain BTST in the
                        ' interpreted case.
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "BLDBLDN.htm", "BTSTBLDBLD_NOT.htm")) 'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "BXOR" OrElse FunzioniLadder(IdFun).Nome = "BXORN" _
                    OrElse FunzioniLadder(IdFun).Nome = "BXOR_NOT" Then
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "BANDBANDNBORBORNBXORBXORN.htm", "BANDBAND_NOTBORBOR_NOTBXORBXOR_N.htm")) 'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "ANDW" _
                    OrElse FunzioniLadder(IdFun).Nome = "ORW" Then
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "ANDWORW1.htm", "ANDWORW.htm")) 'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "SET" _
                    OrElse FunzioniLadder(IdFun).Nome = "RES" Then
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "SETRES1.htm", "SETRES.htm")) 'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "TOGGLE" _
                    OrElse FunzioniLadder(IdFun).Nome = "NOT" Then
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "TOGGLENOT1.htm", "TOGGLENOT.htm")) 'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "ANDX" _
                    OrElse FunzioniLadder(IdFun).Nome = "ORX" Then
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "ANDXORX1.htm", "ANDXORX.htm")) 'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "MOV" _
                    OrElse FunzioniLadder(IdFun).Nome = "LMOV" Then
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "MOVLMOV1.htm", "MOVLMOV.htm")) 'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "LSHIFT" _
                    OrElse FunzioniLadder(IdFun).Nome = "RSHIFT" Then
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "LSHIFTRSHIFT1.htm", "LSHIFTRSHIFT.htm")) 'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "LSHIFTB" _
                    OrElse FunzioniLadder(IdFun).Nome = "RSHIFTB" Then
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "LSHIFTBRSHIFTB.htm", "LSHIFTBRSHIFTB.htm")) 'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "LLSHIFT" _
                    OrElse FunzioniLadder(IdFun).Nome = "LRSHIFT" Then
                        ' The non-interpreted topic here is the same file as the non-interpreted
                        ' topic for LSHIFT/RSHIFT above.
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "LLSHIFTLRSHIFT.htm", "LSHIFTRSHIFT.htm")) 'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "MOVIND" _
                    OrElse FunzioniLadder(IdFun).Nome = "INDMOV" Then
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "MOVINDINDMOV1.htm", "MOVINDINDMOV.htm")) 'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "LROT" _
                    OrElse FunzioniLadder(IdFun).Nome = "RROT" _
                    OrElse FunzioniLadder(IdFun).Nome = "LLROT" _
                    OrElse FunzioniLadder(IdFun).Nome = "LRROT" Then
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "LROTRROTLLROTLRROT.htm", "LROTRROTLLROTLRROT.htm")) 'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "CMP" _
                    OrElse FunzioniLadder(IdFun).Nome = "LCMP" Then
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "CMPLCMP1.htm", "CMPLCMP.htm")) 'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "BTW" _
                    OrElse FunzioniLadder(IdFun).Nome = "LBTW" Then
                        ' BTW and LBTW share this branch. The non-interpreted topic name lists
                        ' only BTW.
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "BTWLBTW.htm", "BTW.htm")) 'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "SCMP" _
                    OrElse FunzioniLadder(IdFun).Nome = "LSCMP" Then
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "SCMPLSCMP.htm", "SCMPLSCMP.htm")) 'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "TIMRES" _
                    OrElse FunzioniLadder(IdFun).Nome = "RESFLAGS" _
                    OrElse FunzioniLadder(IdFun).Nome = "RESOUTS" Then
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "RESFLAGSRESOUTSTIMRES.htm", "RESFLAGSRESOUTSTIMRES.htm")) 'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "TIM_RES" _
                    OrElse FunzioniLadder(IdFun).Nome = "RES_FLAG" _
                    OrElse FunzioniLadder(IdFun).Nome = "RES_OUT" Then
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "TIM_RESRES_FLAGRES_OUT.htm", "TIM_RESRES_FLAGRES_OUT.htm")) 'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "RD_ADC" _
                    OrElse FunzioniLadder(IdFun).Nome = "WR_DAC" Then
                        ' RD_ADC and WR_DAC open a different file depending on LadderInterpretato,
                        ' each named from the branch's function names.
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "WR_DAC.htm", "RD_ADCWR_DAC.htm")) 'Visualizzo l'help

                    ElseIf FunzioniLadder(IdFun).Nome = "FLUSH" _
                    OrElse FunzioniLadder(IdFun).Nome = "SEND" Then
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "FLUSHSEND.htm", "FLUSHSEND.htm")) 'Visualizzo l'help

                    Else
                        ' Any other function builds its topic from its own name. A function named
                        ' ABC opens "ABC1.htm" when LadderInterpretato is True and "ABC.htm" when
                        ' it is False.
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, FunzioniLadder(IdFun).Nome & "1.htm", FunzioniLadder(IdFun).Nome & ".htm")) 'Visualizzo l'help
                    End If
                Catch ex As Exception
                    ' Errors from the F12 lookup, including a failed CInt or a bad IdFun index,
                    ' are reported the same way as for F11.
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

#End Region

End Class
