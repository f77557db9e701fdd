Option Compare Text

Imports System.IO

' Serial steps of the ARM/CanOpen application transfer (the serial twins of the commands that
' TxFileDaRemoto sends over TCP) and the CanOpen operating-system update.
Partial Public Class frmTrasmetti
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>Writes a record as the bytes of STX "00" record CK ETX; the caller waits for the ACK.</summary>
    Private Sub InviaLineaByte(ByVal Linea As String)
        Dim Frame As Byte() = System.Text.Encoding.ASCII.GetBytes(Convert.ToChar(STX) & "00" & Linea & CalcolaCheck("00" & Linea) & Convert.ToChar(ETX))
        ComRS232.DiscardInBuffer()
        ComRS232.Write(Frame, 0, Frame.Length)
    End Sub

    ''' <summary>Sends a pages record as STX "00" record CK ETX and waits for the ACK; an end record ends the pages section.</summary>
    Private Function Load_Line_Can(ByVal Linea As String) As Boolean
        If Linea Like "S[789]*" Then FlgPageCan = False
        Dim Frame As String = Convert.ToChar(STX) & "00" & Linea & CalcolaCheck("00" & Linea) & Convert.ToChar(ETX)
        ComRS232.DiscardInBuffer()
        ComRS232.Write(Frame)
        Return AttesaRisposta(10, ACK, Frame, True, 322)
    End Function

    ''' <summary>Sends a command STX "00" cmd EOT CK ETX and waits up to 20 tries for the ACK.</summary>
    Private Function ComandoFlash(ByVal Comando As String, ByVal NumMessaggio As Integer) As Boolean
        Dim Cmd As String = "00" & Comando & Convert.ToChar(EOT)
        Dim Frame As String = Convert.ToChar(STX) & Cmd & CalcolaCheck(Cmd) & Convert.ToChar(ETX)
        LabelStato = ResourcesLang(NumMessaggio)
        ComRS232.DiscardInBuffer()
        ComRS232.Write(Frame)
        Return AttesaRisposta(20, ACK, Frame, False, NumMessaggio)
    End Function

    ''' <summary>Clears the pages file system: CLF, then "clf" until the terminal answers "ok".</summary>
    Private Function Clear_Flash() As Boolean
        LabelStato = ResourcesLang(410)
        Ker_Command("CLF", False, Convert.ToChar(ETX))
        For i As Integer = 1 To 15
            If FlgAnnulla Then Return True
            LabelStato = ResourcesLang(410) & " " & i.ToString
            If Ker_Command("clf", False, "ok").Contains("ok") Then Return True
            Threading.Thread.Sleep(DELAY_TIME)
        Next
        Return False
    End Function

    ''' <summary>Erases and unprotects the serial flash that receives the application.</summary>
    Private Function Clear_Appli() As Boolean
        Return ComandoFlash("FERA", 410) AndAlso ComandoFlash("FUNP", 315)
    End Function

    ''' <summary>The fonts go into the serial flash as the application does, so it is cleared the same way.</summary>
    Private Function Clear_Fonts() As Boolean
        Return Clear_Appli()
    End Function

    ''' <summary>
    ''' Sends an application record as "00F" + address and data + EOT; an end record closes the
    ''' serial flash (FSTO) and has the terminal load the application from it (FAPP).
    ''' </summary>
    Private Function Load_Appli_Can(ByVal Linea As String) As Boolean
        If Linea.Length < 4 Then Return True
        Select Case Linea.Substring(1, 1)
            Case "1", "2", "3"
                If Convert.ToInt64(Linea.Substring(4, 2 + 2 * CInt(Linea.Substring(1, 1))), 16) = 0 Then Return True
                Dim Cmd As String = "00F" & Linea.Substring(4, Linea.Length - 6) & Convert.ToChar(EOT)
                Dim Frame As String = Convert.ToChar(STX) & Cmd & CalcolaCheck(Cmd) & Convert.ToChar(ETX)
                ComRS232.DiscardInBuffer()
                ComRS232.Write(Frame)
                Return AttesaRisposta(10, ACK, Frame, True, 322)
            Case "7", "8", "9"
                FlgAppliCan = False
                Return ComandoFlash("FSTO", 404) AndAlso ComandoFlash("FAPP", 322)
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Operating-system update of CanOpen terminals: CLS (SYN, then the erase end), boot (ACK), then
    ''' every data and end record of the system file as STX "00" record CK ETX, each ACKed.
    ''' </summary>
    Public Sub TxProgrammaFujitsu()
        Try
            SerRem.SettingPort(115200)
            ComRS232.Open()
            LabelStato = "Clear System Command"
            sTmp = Convert.ToChar(STX) & "00CLS" & CalcolaCheck("00CLS") & Convert.ToChar(ETX)
            ComRS232.DiscardInBuffer()
            ComRS232.Write(sTmp)
            If Not AttesaRisposta(10, SYN, sTmp, True, 315) Then
                Transmission_Error(ResourcesLang(317))
                Exit Sub
            End If
            LabelStato = ResourcesLang(410)
            If Not Erase_Flash_ARM() Then
                Transmission_Error(ResourcesLang(415))
                Exit Sub
            End If
            sTmp = Convert.ToChar(STX) & "00boot" & CalcolaCheck("00boot") & Convert.ToChar(ETX)
            ComRS232.DiscardInBuffer()
            ComRS232.Write(sTmp)
            If Not AttesaRisposta(10, ACK, sTmp, True, 309) Then
                Transmission_Error(ResourcesLang(310))
                Exit Sub
            End If
            LabelStato = ResourcesLang(322)
            Dim Linee As String() = File.ReadAllLines(NomeFileSys)
            ValByteTotali = Linee.Length
            ValByteTX = 0
            For Each Linea As String In Linee
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
                ValByteTX += 1
                If Linea.Length > 2 AndAlso "123789".Contains(Linea.Substring(1, 1)) AndAlso Not Load_Line_Can(Linea) Then
                    Transmission_Error(ResourcesLang(407))
                    Exit Sub
                End If
            Next
            If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
            LabelStato = ResourcesLang(325)
            Termina()
            Messaggio = If(FlgLoadAppli, String.Empty, ResourcesLang(325))
            Titolo = If(FlgLoadAppli, String.Empty, ResourcesLang(421))
            FlgOK = True
            FlgClose = True
        Catch ex As ApplicationException
            Termina()
            Messaggio = ResourcesLang(316)
            Titolo = ResourcesLang(191)
            FlgOK = False
            FlgClose = True
        Catch ex As Exception
            Termina()
            Messaggio = ex.Message
            Titolo = ResourcesLang(112)
            FlgOK = False
            FlgClose = True
        End Try
    End Sub

End Class
