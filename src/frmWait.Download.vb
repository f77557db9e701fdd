' Decodes and checks text records that start with "S" and hold a type character, a count, an
' address, data and a two-character checksum, and maps key bitmasks to on-screen buttons.
' ControllaStringaCorrotta validates a record through CalcCheckSumS20, so that EstraiStringa and
' TrovaIndirizzoStringa can then cut out its data and address. TrovaAttributiProgramma turns a
' flag word into Terminale settings, and TrovaMappaObj repacks a bit map into bytes. The wait form
' polls the shared LabelMsg, LabelInfo, FlgClose and Messaggio on a timer and closes itself once
' FlgClose is set, while the cancel button raises FlgAnnulla. Option Compare Text makes the string
' = and <> tests here case-insensitive.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmWait
    Inherits KryptonForm



#Region "DOWNLOAD"


    ''' <summary>
    ''' Turns a single-bit mask into a button name, then returns the index of the first button on
    ''' PaginaText(0) with that name. It returns 0 both when button 0 matches and when nothing
    ''' matches. If Tipo is neither value, or Valore sets more than one bit, Str stays empty.
    ''' </summary>
    Public Function TrovaTastoDaMascheraS20(ByVal Valore As Double, ByVal Tipo As String) As Integer

        Dim Str As String = String.Empty
        Dim X As Integer

        Select Case Tipo
            Case "KEYS"

                ' Bits 128 to 8192 give different names on a terminal named "GTK_240". For
                ' example, 8192 gives "START" there and "FRD" on any other terminal.
                Select Case Valore
                    Case 16384 : Str = "STOP"
                    Case 8192
                        If Variabili_Costanti.Terminale.Nome = "GTK_240" Then
                            Str = "START"
                        Else
                            Str = "FRD"
                        End If
                    Case 4096
                        If Variabili_Costanti.Terminale.Nome = "GTK_240" Then
                            Str = "MODE"
                        Else
                            Str = "FLU"
                        End If
                    Case 2048
                        If Variabili_Costanti.Terminale.Nome = "GTK_240" Then
                            Str = "MAN"
                        Else
                            Str = "."
                        End If
                    Case 1024
                        If Variabili_Costanti.Terminale.Nome = "GTK_240" Then
                            Str = "SETUP"
                        Else
                            Str = "+-"
                        End If
                    Case 512
                        If Variabili_Costanti.Terminale.Nome = "GTK_240" Then
                            Str = "SAVE"
                        Else
                            Str = "K"
                        End If
                    Case 256
                        If Variabili_Costanti.Terminale.Nome = "GTK_240" Then
                            Str = "EDIT"
                        Else
                            Str = "PRG"
                        End If
                    Case 128
                        If Variabili_Costanti.Terminale.Nome = "GTK_240" Then
                            Str = "SHIFT"
                        Else
                            Str = "INF"
                        End If
                    Case 64 : Str = "ALR"
                    Case 32 : Str = "R"
                    Case 16 : Str = "L"
                    Case 8 : Str = "D"
                    Case 4 : Str = "U"
                    Case 2 : Str = "C"
                    Case 1 : Str = "E"
                End Select

            Case "F_KEYS"

                ' Bit n-1 maps to "F_n". For example, 4 (bit 2) gives "F_3".
                Select Case Valore

                    Case 1 : Str = "F_1"
                    Case 2 : Str = "F_2"
                    Case 4 : Str = "F_3"
                    Case 8 : Str = "F_4"
                    Case 16 : Str = "F_5"
                    Case 32 : Str = "F_6"
                    Case 64 : Str = "F_7"
                    Case 128 : Str = "F_8"
                    Case 256 : Str = "F_9"
                    Case 512 : Str = "F_10"
                    Case 1024 : Str = "F_11"
                    Case 2048 : Str = "F_12"
                    Case 4096 : Str = "F_13"
                    Case 8192 : Str = "F_14"
                    Case 16384 : Str = "F_15"
                    Case 32768 : Str = "F_16"
                    Case 65536 : Str = "F_17"
                    Case 131072 : Str = "F_18"
                    Case 262144 : Str = "F_19"
                    Case 524288 : Str = "F_20"
                    Case 1048576 : Str = "F_21"
                    Case 2097152 : Str = "F_22"
                    Case 4194304 : Str = "F_23"
                    Case 8388608 : Str = "F_24"
                    Case 16777216 : Str = "F_25"
                    Case 33554432 : Str = "F_26"
                    Case 67108864 : Str = "F_27"
                    Case 134217728 : Str = "F_28"
                End Select

        End Select

        TrovaTastoDaMascheraS20 = 0
        For X = 1 To Variabili_Costanti.PaginaText(0).Pulsanti.Count
            If Variabili_Costanti.PaginaText(0).Pulsanti(X - 1).Nome = Str Then
                TrovaTastoDaMascheraS20 = X - 1
                Exit For
            End If
        Next

    End Function

    ''' <summary>
    ''' Each two-character pair of TmpMappa is parsed in base VARS_INT, and its low MaxColSchermo
    ''' bits are written most significant first into one bit stream. The stream is then cut into
    ''' 8-bit groups, and each group is written as two hex digits. TmpMappa must have even length,
    ''' or the last Substring throws.
    ''' </summary>
    Public Function TrovaMappaObj(ByVal TmpMappa As String, ByVal Dx1 As Integer, ByVal Dy1 As Integer) As String

        Dim X, Y, k, n As Integer
        Dim MappaBin As String
        Dim Tmp As String
        Dim TmpX As String
        Dim Q2 As Integer
        Dim Riga As String
        Dim MascheraLen As Integer
        Dim LungRiga As Integer

        ' Bits per pair come from the screen width divided by the column count, rounded by CInt. A
        ' result of 0 makes the integer division below throw.
        Dim MaxColSchermo As Integer = CInt((Variabili_Costanti.Terminale.XMax + 1) / Variabili_Costanti.Terminale.NumCols)
        Dim MaxRigaSchermo As Integer = CInt((Variabili_Costanti.Terminale.YMax + 1) / Variabili_Costanti.Terminale.NumRows)

        X = Dx1 \ MaxColSchermo 'Scala nelle finestre x.
        Y = CInt(Dy1 / MaxRigaSchermo) 'Scala nella vista attuale y.


        '-------------------------
        'Attenzione viene costruito un ogetto per riga

        MascheraLen = TmpMappa.Length

        MappaBin = String.Empty
        For k = 0 To MascheraLen - 1 Step 2
            n = Convert.ToInt32(TmpMappa.Substring(k, 2), VARS_INT)
            'Converto in binario la mappa
            For Q2 = MaxColSchermo - 1 To 0 Step -1
                ' For example, with MaxColSchermo = 6 and a pair worth 5, this emits "000101". Two
                ' such pairs give 12 bits, which become one full byte and one byte padded on the
                ' right.
                If (CInt(2 ^ Q2) And n) > 0 Then
                    MappaBin &= "1"
                Else
                    MappaBin &= "0"
                End If
            Next
        Next

        'CONTROLLO STRINGA
        Tmp = MappaBin
        MappaBin = Nothing
        For n = 1 To Len(Tmp) Step 8

            TmpX = Mid(Tmp, n, 8)
            ' The last group is padded with zeros on the right, so its bits stay in the high
            ' positions of the byte.
            If Len(TmpX) < 8 Then TmpX = TmpX & StrDup((8 - Len(TmpX)), "0")
            k = 0
            For Q2 = 7 To 0 Step -1
                Y = 7 - Q2
                ' The character at position Q2 has weight 2^(7-Q2), so the first character in the
                ' group is the most significant bit.
                If CInt(TmpX.Substring(Q2 + 0, 1)) > 0 Then
                    k = k + CInt(2 ^ Y)
                End If
            Next

            ' k is at most 255, so Hex gives one or two digits, and a single digit is left-padded
            ' to two.
            MappaBin += StrDup(2 - Hex(k).Length, "0") & Hex(k)
        Next
        Riga = MappaBin

        LungRiga = Len(Riga)

        Return Riga

    End Function

    ''' <summary>
    ''' Returns True when the record looks corrupt: shorter than 10 characters, not starting with
    ''' "S", or with a last two characters that differ from the recomputed checksum. The checksum
    ''' test ignores case.
    ''' </summary>
    Public Function ControllaStringaCorrotta(ByVal MyStr As String) As Boolean

        If MyStr.Length < 10 Then
            Return True
        End If

        If MyStr.Substring(0, 1) <> "S" Then
            Return True
        End If

        If CalcCheckSumS20(MyStr.Substring(0, MyStr.Length - 2)) <> MyStr.Substring(MyStr.Length - 2) Then
            Return True
        End If

        Return False

    End Function
    'Escluso primi 4.. Addr, len, cks, 0001
    Private Function CalcCheckSumS20(ByVal LineS20 As String) As String

        Dim k As Integer
        Dim StrX As String
        Dim TmpStr As String
        Dim TmpLen As Integer

        ' Drops the first four characters, which hold the type and the count.
        TmpStr = LineS20.Substring(4)    'Tolgo 4 caratteri. Ind,len,index.

        ' The sum starts at the number of pairs plus one. For example, three pairs worth 10, 20
        ' and 30 give 4 + 60 = 64, and 255 - 64 = 191 becomes "BF".
        Dim CheckSum As Integer = (TmpStr.Length \ 2) + 1 'Aggiungo 1 x len..
        For k = 0 To TmpStr.Length - 1 Step 2
            StrX = TmpStr.Substring(k, 2)
            ' A pair of NUL characters or of spaces counts as zero, so padded records still parse.
            If StrX = StrDup(StrX.Length, Chr(0)) Then StrX = StrDup(StrX.Length, "0")
            If StrX = "  " Then StrX = "00"
            TmpLen = Convert.ToInt32(StrX, VARS_INT)
            ' Mod 256 keeps the sum in 0..255, so 255 - CheckSum always fits in two hex digits.
            CheckSum = (CheckSum + TmpLen) Mod 256
        Next
        CheckSum = 255 - CheckSum
        TmpStr = Hex(CheckSum)
        TmpStr = TmpStr.PadLeft(2, "0"c)
        Return TmpStr

    End Function


    ''' <summary>
    ''' The address field starts at index 4. It is 4 characters wide when the type character is "1"
    ''' and 6 characters otherwise.
    ''' </summary>
    Public Function TrovaIndirizzoStringa(ByVal MyStr As String) As Double

        Dim Lung As Integer
        If MyStr.Substring(1, 1) = "1" Then
            Lung = 4
        Else
            Lung = 6
        End If
        Return Convert.ToInt32(MyStr.Substring(4, Lung), VARS_INT)

    End Function

    Public Function EstraiStringa(ByVal MyStr As String) As String

        ' Estrae stringa dati da una stringa esadecimale tipo S109....9F3
        'Ind2, Ind3, Dato1, Dato2, Dato3...Checksum.

        Dim Lung As Integer
        Dim k As Integer

        ' This exact record is returned unchanged instead of being split.
        If MyStr = "S9030000FC" Then
            Return MyStr
        End If

        ' The count field, in characters, covers the address, the data and the checksum. For
        ' example, a type-1 record with count 5 gives Lung = 10 and k = 4, so 4 data characters
        ' are taken from index 8, leaving the last 2 for the checksum.
        Lung = Convert.ToInt32(MyStr.Substring(2, 2), VARS_INT) * 2
        If MyStr.Substring(1, 1) = "1" Then
            k = 4
        Else
            k = 6
        End If
        Return MyStr.Substring(4 + k, Lung - k - 2)

    End Function

    ''' <summary>
    ''' First resets every attribute to its default, then sets the flags whose bits appear in the
    ''' value. Only bits 0x1 to 0x1000 are tested; BeepEEprom, DisplayRemoto, RemoteControl,
    ''' CambioPaginaProgressivo, AlarmKeys and EnaEthernet only ever get the defaults set here.
    ''' </summary>
    Public Sub TrovaAttributiProgramma(ByVal MyStr As String)

        Dim Lung As Long
        Dim Terminale As StrutturaTerminale = Variabili_Costanti.Terminale

        Terminale.MultiPort = False
        Terminale.MultiPlc = False
        Terminale.Pipeline = False
        Terminale.Beeper = False
        Terminale.BeepAlarm = False
        Terminale.BeepEEprom = False
        Terminale.Local = False
        Terminale.Clock = False
        Terminale.NumKey = False
        Terminale.Dac_Ena = False
        Terminale.Modem = "NO MODEM-GSM"
        Terminale.WriteModeModbus = False
        Terminale.PipeHex = False
        Terminale.DisplayRemoto = False
        Terminale.RemoteControl = False
        Terminale.CambioPaginaProgressivo = False
        Terminale.AlarmKeys = True
        Terminale.EnaEthernet = False

        ' For example, a value of &H609 sets MultiPort, Beeper and Modem = "COM_1-GSM".
        Lung = Convert.ToInt32(MyStr, VARS_INT)

        If (Lung And &H1) = &H1 Then
            Terminale.MultiPort = True
        End If
        If (Lung And &H2) = &H2 Then
            Terminale.MultiPlc = True
        End If
        If (Lung And &H4) = &H4 Then
            Terminale.Pipeline = True
        End If
        If (Lung And &H8) = &H8 Then
            Terminale.Beeper = True
        End If
        If (Lung And &H10) = &H10 Then
            Terminale.Local = True
        End If
        If (Lung And &H20) = &H20 Then
            Terminale.Clock = True
        End If
        If (Lung And &H40) = &H40 Then
            Terminale.NumKey = True
        End If
        If (Lung And &H80) = &H80 Then
            Terminale.BeepAlarm = True
        End If
        If (Lung And &H100) = &H100 Then
            Terminale.Dac_Ena = True
        End If
        If (Lung And &H200) = &H200 Then
            Terminale.Modem = "COM_0-GSM"
        End If
        ' This test comes after the &H200 test, so when both bits are set, COM_1 wins.
        If (Lung And &H400) = &H400 Then
            Terminale.Modem = "COM_1-GSM"
        End If
        If (Lung And &H800) = &H800 Then
            Terminale.WriteModeModbus = True
        End If
        If (Lung And &H1000) = &H1000 Then
            Terminale.PipeHex = True
        End If

        Terminale = Nothing

    End Sub

#End Region


    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Disables the button so the cancel request is raised only once.
        Variabili_Costanti.FlgAnnulla = True
        btnAnnulla.Enabled = False
    End Sub

    'Aggiorna lo stato 
    Private Sub TimerTesti_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerTesti.Tick

        Try

            'Close devo chiuderla qua come procedura e non alla fine del caricamento perchè 
            'è area shared.
            lblMessaggio.Text = LabelMsg
            ' The labels are refreshed from the shared text on every tick, so other code only
            ' writes LabelMsg and LabelInfo and never touches the controls.
            lblInfo.Text = LabelInfo
            If Variabili_Costanti.FlgClose = True Then
                Me.Close()
                ' The timer is stopped so that later ticks cannot close the form again or show the
                ' message a second time.
                TimerTesti.Enabled = False

                If Messaggio <> String.Empty Then
                    ' Resource text 316 always gets the exclamation icon. Any other message gets
                    ' Information when FlgOK is set and Error otherwise.
                    If Messaggio = Variabili_Costanti.ResourcesLang(316) Then
                        MessageBox.Show(Messaggio, Titolo, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        MessageBox.Show(Messaggio, Titolo, MessageBoxButtons.OK, If(Variabili_Costanti.FlgOK = True, MessageBoxIcon.Information, MessageBoxIcon.Error))
                    End If
                End If

                ' Clearing the message and title stops them from being shown again the next time
                ' this form closes.
                Messaggio = String.Empty
                Titolo = String.Empty
            End If
        Catch ex As Exception

            ' Any error while updating shows the exception text, then closes the form and stops
            ' the timer once the box is dismissed with OK.
            If MessageBox.Show(ex.Message, Variabili_Costanti.ResourcesLang(VARS_OBJ), MessageBoxButtons.OK, MessageBoxIcon.Error) = DialogResult.OK Then
                Me.Close()
                TimerTesti.Enabled = False
            End If

        End Try

    End Sub

End Class
