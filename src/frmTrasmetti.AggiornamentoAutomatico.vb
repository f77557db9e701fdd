' Decides whether the controller's system firmware must be reloaded by comparing the version text
' the device reports over the serial port with the version text stored in the matching system file
' on disk, and checks the device's model number against the configured terminal type.
' Aggiornamento_Automatico drives the comparison: AskVersion fills VersDlc from the device,
' FindVersion extracts the file's text into VersPc, and the result plus FlgForceLoadSys tell the
' caller whether to transmit. CheckModelNumber is a separate gate that talks over either the
' serial port or a remote socket. The routines share the form's flags FlgClose, FlgAnnulla and
' FlgTx, and close the port through ChiudiCom after each serial exchange. Under Option Compare
' Text the = and <> string tests here ignore case, while Contains and IndexOf do not.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Threading
Imports System.Text
Imports System.Windows.Forms
Imports System
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmTrasmetti
    Inherits KryptonForm


#Region "Variabili_Da_Non_Portare"

#End Region


    ''' <summary>
    ''' Returns True when a reload is needed. Remote connections and any ProtocolloTX other than 0
    ''' never trigger one; FlgClose is set when the user acknowledges a missing file version, so the
    ''' caller can close the form.
    ''' </summary>
    Function Aggiornamento_Automatico() As Boolean

        If FlgRemote Then Return False

        frmWait.lblMessaggio.Text = ResourcesLang(656) '"VERIFICA VERSIONE SU PLC" 
        frmWait.lblInfo.Text = String.Empty
        frmWait.Show()
        TimerTesti.Enabled = True

        FlgClose = False
        FlgAnnulla = False

        ' The wait form and timer are shut on this early exit as well as after the exchange, so
        ' neither stays active.
        If My.Settings.ProtocolloTX <> 0 Then
            frmWait.Close()
            TimerTesti.Enabled = False
            Return False
        End If

        ' AskVersion leaves the device text in VersDlc; FindVersion then builds the reference text
        ' from the system file.
        AskVersion()
        VersPc = FindVersion()

        frmWait.Close()
        TimerTesti.Enabled = False

        'VERIFICA CORRISPONDENZA MESSAGGIO VERSIONE SU PATH E PLC
        If VersPc = String.Empty Then
            ' An empty VersPc means PathSys is NONE, the file is missing, or no version bytes were
            ' found; the user is told and no update is attempted.
            If MessageBox.Show(ResourcesLang(422), ResourcesLang(47), MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                FlgClose = True
            End If
            Return False
        End If

        FlgForceLoadSys = False
        If Terminale.Microprocessore.Contains("ARM") Then

            Dim ipos1, ipos2 As Integer
            Dim Vers1, Vers2 As String
            Dim Ver1, Ver2 As Integer
            Try
                ' The number after "- v " up to the next space has its dots removed and is
                ' converted implicitly under Option Strict Off, so "1.4.6" becomes 146. A device
                ' at 146 against a file at 147 forces the reload even when the texts would match.
                ' Text that cannot be parsed raises an exception that is swallowed, and the normal
                ' comparison follows.
                ipos1 = VersDlc.IndexOf("- v ")
                ipos2 = VersPc.IndexOf("- v ")
                Vers1 = VersDlc.Substring(ipos1 + 4, VersDlc.IndexOf(" ", ipos1 + 4) - (ipos1 + 4))
                Vers2 = VersPc.Substring(ipos2 + 4, VersPc.IndexOf(" ", ipos2 + 4) - (ipos2 + 4))
                Ver1 = Vers1.Replace(".", String.Empty)
                Ver2 = Vers2.Replace(".", String.Empty)
                If Ver2 >= 147 AndAlso Ver1 < 147 Then
                    'FORZO L'AGGIORNAMENTO ANCHE SE LE VERS CONICIDENTI
                    FlgForceLoadSys = True
                    Return True
                End If
            Catch ex As Exception
                FlgForceLoadSys = False
            End Try

        End If

        ' Without a device reply the update is requested; otherwise it is needed only when the
        ' device text does not contain the file text.
        If VersDlc Is Nothing OrElse VersPc Is Nothing Then Return True

        Return Not VersDlc.Contains(VersPc)

    End Function

    ''' <summary>
    ''' Returns True when the device model matches Terminale.NumType or when the check does not
    ''' apply; only ARM terminals on ProtocolloTX 0 are queried.
    ''' </summary>
    Function CheckModelNumber() As Boolean
        Dim ModelPlc As String
        Dim NumModel As String
        Dim Nway As Integer
        Dim sb As String
        Dim sComando As String
        Dim ex As Exception

        'RICHIESTA MODEL NUMBER SU PLC
        'FORMATO DI RISPOSTA
        'NUM HEX STX = 53545820  FINE HEX ETX = 0d0a03
        'DATI   dove in 9 caratteri esadecimali  vengono indicati codice e versione  

        'SE IL PLC RISPONDE CON 000 è uun plc  (Vecchia gestione)
        'SE IL PLC RISPONDE CON 499 è un ARM verifico solo numero modello
        If Not (Terminale.Microprocessore.Contains("ARM") AndAlso My.Settings.ProtocolloTX = 0) Then Return True


        FlgTx = 1
        FlgClose = False
        FlgAnnulla = False
        ' Any previous socket is dropped and a new connection opened to the address built from
        ' IP_Addr and IP_Port; a cancelled connection raises an ApplicationException to the
        ' caller.
        If FlgRemote Then
            If ClientSocket IsNot Nothing Then
                ClientSocket.Close()
                ClientSocket = Nothing
            End If
            ServerAddress = Terminale.IP_Addr(0) & "." & Terminale.IP_Addr(1) & "." & Terminale.IP_Addr(2) & "." & Terminale.IP_Addr(3)
            PortNumber = CInt(Terminale.IP_Port)

            LabelStato = ResourcesLang(500) & " " & ServerAddress & " : " & PortNumber 'messag + dispositivo
            DatiCOM = ServerAddress & " : " & PortNumber
            ConnessioneRemota(False)
            If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316)) 'comunicazione interrotta

        Else
            SettingPort(115200) ' gestione model number
            If Not ComRS232.IsOpen Then ComRS232.Open()

        End If
        ModelPlc = String.Empty

        ' Two attempts, each sending STX, "00getm", its CalcolaCheck checksum and ETX, stopping at
        ' the first non-empty reply; exceptions are ignored so the next attempt still runs.
        For Nway = 1 To 2
            Try
                sComando = Convert.ToChar(2) & "00" & "getm" & CalcolaCheck("00" & "getm") & Convert.ToChar(3)
                If FlgRemote Then
                    sTmp = sComando
                    ' A failed remote write returns False at once, before ChiudiCom is reached.
                    If Not WriteRemoteCommand(LabelStato, 0, False, 5000) Then Return False
                    ModelPlc = Risposta
                Else
                    ComRS232.DiscardInBuffer()
                    ComRS232.ReadTimeout = 3000
                    ComRS232.Write(sComando)
                    ModelPlc = AttesaRS232Stringa(Convert.ToChar(3), False, 500)
                End If
            Catch ex
            End Try

            If ModelPlc <> String.Empty Then Exit For
        Next Nway
        ChiudiCom()
        NumModel = String.Empty

        'PORTA MODEL NUMBER IN ESADECIMALE ALTRIMENTI PADLEFT TRONCA IL PRIMO ZERO
        If ModelPlc.Length <> 12 Then
            NumModel = Terminale.NumType 'NON PREVISTO
        Else
            Dim iNumModel As Integer
            iNumModel = Convert.ToInt32(ModelPlc.Substring(5, 4), 16)
            NumModel = iNumModel.ToString.PadLeft(4, "0"c)
        End If
        ' Accepted: no reply, model 0000, an exact match, and the listed pairs; 0430/0431 and
        ' 0574/0575 pass both ways, 0552 only against NumType 0551. Anything else shows the
        ' diagnostic text and fails.
        If ModelPlc = String.Empty OrElse NumModel = "0000" Then
        ElseIf NumModel = "0430" AndAlso Terminale.NumType = "0431" Then
        ElseIf NumModel = "0431" AndAlso Terminale.NumType = "0430" Then
        ElseIf NumModel = "0574" AndAlso Terminale.NumType = "0575" Then
        ElseIf NumModel = "0552" AndAlso Terminale.NumType = "0551" Then
        ElseIf NumModel = "0575" AndAlso Terminale.NumType = "0574" Then
        ElseIf NumModel = Terminale.NumType Then
        Else
            sb = "DEBUG" & vbCrLf &
                 "ModelPlc = *" & ModelPlc & "*" & vbCrLf &
                 "ModelPlc.Length = " & ModelPlc.Length.ToString & vbCrLf &
                    "NumModel = " & NumModel & vbCrLf &
                 "Terminale.NumType = " & Terminale.NumType & vbCrLf &
                 "NumModel.Length = " & NumModel.Length & vbCrLf &
                  "Terminale.NumType.Length = " & Terminale.NumType.Length & vbCrLf &
                  "CONFRONTO = " & If(NumModel = Terminale.NumType, "SI", "NO")

            MessageBox.Show(sb, "CheckModelNumber", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Reads the device's version string over serial into VersDlc, trims its frame characters, then
    ''' calls AggiornaNomeVersioneDescrizione.
    ''' </summary>
    Sub AskVersion()

        Dim NWay As Integer
        Dim sComando As String

        FlgTx = 1
        ' The baud rate is 115200 for CanOpen or ARM terminals, otherwise 19200.
        SettingPort(If(Terminale.CanOpen OrElse Terminale.Microprocessore.Contains("ARM"), 115200, 19200))
        ComRS232.Open()

        ' Up to five tries; VersDlc is cleared before each so a failed read leaves it empty. A
        ' reply is accepted once it holds "Date" and the terminal name in one of its spellings: as
        ' is, with underscores as one or two spaces, or without its last character.
        For NWay = 1 To 5
            Try
                VersDlc = String.Empty


                sComando = Convert.ToChar(2) & "00" & "v" & CalcolaCheck("00" & "v") & Convert.ToChar(3)  'chiede verisoni
                ComRS232.DiscardInBuffer()
                ComRS232.ReadTimeout = 3000
                ComRS232.Write(sComando)
                VersDlc = AttesaRS232Stringa(Convert.ToChar(3), False, DELAY_SHOW)
            Catch ex As Exception
            End Try
            ' Every character with code 63 is removed before the name test.
            VersDlc = VersDlc.Replace(Convert.ToChar(63), String.Empty)

            If (VersDlc.Contains(Terminale.Nome.Replace("_", " ")) OrElse VersDlc.Contains(Terminale.Nome) OrElse  'non visualizzo su plc i due trattini tipo KS_666 si visualizza  KS 666
               VersDlc.Contains(Terminale.Nome.Replace("_", "  ")) OrElse
               VersDlc.Contains(Terminale.Nome.Substring(0, Terminale.Nome.Length - 1))) AndAlso
               VersDlc.Contains("Date") Then Exit For
        Next NWay
        ChiudiCom()

        ' For Versione_D, CanOpen, Micro36109 or ARM terminals the first character and the last
        ' three are dropped, so a 30-character reply keeps characters 1 to 26; other replies stay
        ' whole, as do replies of four characters or fewer.
        If VersDlc IsNot Nothing AndAlso VersDlc <> String.Empty AndAlso VersDlc.Length > 4 Then 'SE NON ERA ON LINE NON VA NEMMENO VERS DELLA CPU
            If Terminale.Versione_D Or Terminale.CanOpen Or Terminale.Micro36109 Or Terminale.Microprocessore.Contains("ARM") Then
                VersDlc = VersDlc.Substring(1, VersDlc.Length - 4) '"KS_777 v.1.0.41 data:00/00/00" 
            Else
                VersDlc = VersDlc.Substring(0, VersDlc.Length) '"KS_777 v.1.0.410 data:00/00/00" 
            End If
        End If
        AggiornaNomeVersioneDescrizione()


    End Sub


    ''' <summary>
    ''' Builds the reference version text from the system file named by Terminale.PathSys, whose
    ''' lines are S-records (type S1, S2 or S3, a hex byte count, address, data bytes, checksum).
    ''' Returns an empty string when the path is NONE, the file is missing, or either part is not
    ''' found.
    ''' </summary>
    Function FindVersion() As String
        Dim StartLine, StopLine, StartChar, indx1, i, iLine, NWay As Integer
        Dim sTempCPU, sTempVE As String
        Dim tLinetype As String
        Dim mem As String = String.Empty
        Dim memProg As String = String.Empty
        Dim memVers As String = String.Empty
        Dim FR2 As StreamReader

        If Terminale.PathSys.ToUpper = "NONE" Then Return String.Empty

        NomeFileSys = SysDlcDirectory & Terminale.PathSys
        If Not File.Exists(NomeFileSys) Then
            If MessageBox.Show(ResourcesLang(109) & NomeFileSys & " " & ResourcesLang(110), ResourcesLang(111), MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                FlgClose = True
            End If
            Return String.Empty
        End If

        sTempCPU = String.Empty
        sTempVE = String.Empty

        If Terminale.Microprocessore.Contains("ARM") Then
            ' AutoUpdate has a fixed layout: for ARM the CPU record key is in characters 0–6 and
            ' the version key in 8–14, otherwise in 0–4 and 6–10.
            sTempCPU = Terminale.AutoUpdate.Substring(0, 7).Trim
            sTempVE = Terminale.AutoUpdate.Substring(8, 7).Trim
        Else
            sTempCPU = Terminale.AutoUpdate.Substring(0, 5).Trim
            sTempVE = Terminale.AutoUpdate.Substring(6, 5).Trim
        End If

        '==================================================================================================

        FR2 = New IO.StreamReader(NomeFileSys, System.Text.Encoding.UTF8)
        Try


        Do Until FR2.EndOfStream

            FileLine = FR2.ReadLine

            If Terminale.Microprocessore.Contains("ARM") Then

                If FileLine.Length > 12 AndAlso FileLine.Substring(2, 11).Contains(sTempCPU) Then

                    ' StartChar skips the type, count and address hex digits (8, 10 or 12
                    ' characters). StartLine makes the inner loop cover exactly the data bytes: an
                    ' S1 count of 0x13 (19) holds 2 address bytes, 16 data bytes and a checksum,
                    ' so i runs 0 to 15.
                    tLinetype = FileLine.Substring(0, 2)
                    If tLinetype = "S1" Then

                        '8 byte intestazione S1,LL,AAAA,XX. poi 8 byte/bit word della Versione
                        StartLine = 4
                        StartChar = 8
                    ElseIf tLinetype = "S2" Then
                        '10 intestazione S2,LL,AAAAAA,XX. poi 8 byte/bit word della Versione
                        StartLine = 5
                        StartChar = 10
                    ElseIf tLinetype = "S3" Then
                        '12 byte intestazione S3,LL,AAAAAAAA,XX. poi 8 byte/bit word della Versione
                        StartLine = 6
                        StartChar = 12
                    End If

                    '============================================================================

                    mem = String.Empty
                    ' The matching line and up to 20 following ones are decoded with the same
                    ' StartChar, each byte becoming a character and zero bytes a space; end of
                    ' file stops the loop early.
                    For iLine = 0 To 20    ' prende tutte le righe con la Versione
                        For i = 0 To Convert.ToInt32(FileLine.Substring(2, 2), 16) - StartLine
                            mem &= If(Convert.ToInt32(FileLine.Substring(StartChar + (2 * i), 2), 16) = 0, " "c, Convert.ToChar(Convert.ToInt32(FileLine.Substring(StartChar + (2 * i), 2), 16)))
                        Next i
                        FileLine = FR2.ReadLine
                        If FileLine Is Nothing Then Exit For
                    Next iLine

                    ' The 16 characters before "Date" become the program part and the 16 starting
                    ' at "Date" the version part; "Date" at position 0 or too near the end leaves
                    ' both empty, so an empty string is returned.
                    indx1 = mem.IndexOf("Date")

                    If indx1 > 0 AndAlso mem.Length > indx1 + 16 Then
                        memProg = mem.Substring(indx1 - 16, 16).TrimEnd(CType(" ", Char))
                        memVers = mem.Substring(indx1 + (0), 16).Trim(CType(" ", Char)) 'prende anche l'ultimo car della data
                    End If

                    ' Only the first matching block is used; non-matching lines are skipped, so
                    ' ARM files never reach the older layout below.
                    Exit Do
                End If
                Continue Do
            End If

            'CODICE SOTTO VALIDO SOLO PER KS ED EP
            'vecchia gestione


            If FileLine.Length > 11 AndAlso FileLine.Substring(2, 9).Contains(sTempCPU) Then

                ' In the older layout the byte positions come from AutoUpdate characters 12–13 and
                ' 15–16, and StartChar is 8 for S1 records, otherwise 10.
                StartLine = CType(Terminale.AutoUpdate.Substring(12, 2), Integer)
                StopLine = CType(Terminale.AutoUpdate.Substring(15, 2), Integer)
                StartChar = If(FileLine.Substring(0, 2) = "S1", 8, 10)

                '    S1 = riga stessa interfaccia
                '    1A = 26 byte lunga

                For iLine = StartLine To StopLine
                    ' Without interpreted ladder, positions up to 7 hold version characters (mem)
                    ' and later ones the description (memProg), and the version is appended after
                    ' a space; with interpreted ladder every byte goes to memProg.
                    If Not Terminale.LadderInterpretato Then
                        If iLine <= 7 Then ' se siamo sotto la 8 linea sono far parte della VERSIONE
                            mem &= If(Convert.ToInt32(FileLine.Substring(StartChar + (2 * iLine), 2), 16) = 0, " "c, Convert.ToChar(Convert.ToInt32(FileLine.Substring(StartChar + (2 * iLine), 2), 16)))
                        Else ' altrimenti alle linee sucessive sono le descrizioni dei dictionary key 
                            memProg &= If(Convert.ToInt32(FileLine.Substring(StartChar + (2 * iLine), 2), 16) = 0, " "c, Convert.ToChar(Convert.ToInt32(FileLine.Substring(StartChar + (2 * iLine), 2), 16)))
                        End If
                    Else
                        'LE KSO LADDER INT HANNO ANCHE LA GESTIONE DEI DICTIONARY IN TESTA AL PROGRAMMA
                        memProg &= If(Convert.ToInt32(FileLine.Substring(StartChar + (2 * iLine), 2), 16) = 0, " "c, Convert.ToChar(Convert.ToInt32(FileLine.Substring(StartChar + (2 * iLine), 2), 16)))

                    End If
                Next iLine

                ' For KS_444 the text continues into the next record, whose first three data bytes
                ' are appended; that next line is also the one then tested for the version key.
                If Terminale.Nome = "KS_444" Then
                    FileLine = FR2.ReadLine
                    For NWay = 0 To 2
                        memProg &= If(Convert.ToInt32(FileLine.Substring(StartChar + (2 * NWay), 2), 16) = 0, " "c, Convert.ToChar(Convert.ToInt32(FileLine.Substring(StartChar + (2 * NWay), 2), 16)))
                    Next NWay
                End If

                If Not Terminale.LadderInterpretato Then
                    memProg &= " " & RTrim(mem)
                End If

            End If


            ' The version record is decoded the same way, its positions taken from AutoUpdate
            ' characters 18–19 and 21–22 for non-ARM terminals.
            If FileLine.Length > 11 AndAlso FileLine.Substring(2, 9).Contains(sTempVE) Then


                StartLine = CType(Terminale.AutoUpdate.Substring(If(Terminale.Microprocessore.Contains("ARM"), 22, 18), 2), Integer)
                StopLine = CType(Terminale.AutoUpdate.Substring(If(Terminale.Microprocessore.Contains("ARM"), 25, 21), 2), Integer)
                StartChar = If(FileLine.Substring(0, 2) = "S1", 8, 10)

                '    S1 = riga stessa interfaccia
                '    16 = 22 byte lunga


                For iLine = StartLine To StopLine    ' prende qualsiasi riga SOLO DAL COMMENTO
                    memVers &= If(Convert.ToInt32(FileLine.Substring(StartChar + (2 * iLine), 2), 16) = 0, " "c, Convert.ToChar(Convert.ToInt32(FileLine.Substring(StartChar + (2 * iLine), 2), 16)))
                Next iLine

                If Terminale.Nome = "KS_444" Then
                    FileLine = FR2.ReadLine
                    For NWay = 0 To 2
                        memVers &= If(Convert.ToInt32(FileLine.Substring(StartChar + (2 * NWay), 2), 16) = 0, " "c, Convert.ToChar(Convert.ToInt32(FileLine.Substring(StartChar + (2 * NWay), 2), 16)))
                    Next NWay
                End If


            End If

            ' Reading stops once both parts hold text; a key matched again before then appends to
            ' its part again.
            If memProg <> String.Empty And memVers <> String.Empty Then Exit Do

        Loop
        Finally
            FR2.Close()
        End Try

        If memProg = String.Empty Or memVers = String.Empty Then Return String.Empty

        ' The result, "description version", is what Aggiornamento_Automatico looks for inside the
        ' device reply.
        Return memProg & " " & memVers
    End Function

End Class
