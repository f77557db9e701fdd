' Sends a firmware file in S19 text form to a terminal over the serial port ComRS232, in two ways.
' TxApplication36109 first loads the S1 and S2 records into an in-memory byte image that starts as
' all 0xFF (Store_Line). It then takes the device through a fixed command handshake, pushes the
' image in address-prefixed packets (Load_Line) and ends with a burst of 0xFF bytes (Load_End).
' TxApplicationCAN streams the file line by line instead, switching between page, application and
' font modes when it meets marker lines. Both share form-level state: ElencoByte,
' pMinAddr/pMaxAddr, ValByteTX/ValByteTotali for progress, LabelStato for status text and
' FlgAnnulla, which the transfer loops poll to cancel.
Option Compare Text

Imports System.IO
Imports System.Text

Imports LogicPaint.Variabili_Costanti


Partial Public Class frmTrasmetti
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " Variabili Private "

    ' Variabili UART 36109

#End Region

#Region " Trasmissione Applicativo S19 [UART] - 36109 "


    ''' <summary>
    ''' Runs the UART transfer in a fixed order: build the image, handshake, send the code area from
    ''' APPLI_START, send the page area from PAGES_START, then Load_End. A stage that fails calls
    ''' Transmission_Error and returns without setting FlgOK or FlgClose here. Cancellation and
    ''' unexpected exceptions go to the two Catch blocks at the end instead.
    ''' </summary>
    Public Sub TxApplication36109()
        Dim ReadFile As StreamReader = Nothing
        Dim Address As Integer
        Dim LineaHex As String
        Dim i, j, k As Integer
        Dim Response As String

        Try
            LabelStato = ResourcesLang(315)
            ' The baud rate depends only on Terminale.CanOpen: 115200 when it is set, 19200
            ' otherwise. SettingPort runs before Open, so the port opens at that rate.
            SerRem.SettingPort(If(Terminale.CanOpen, 115200, 19200))
            ComRS232.Open()

            ElencoByte = New List(Of Byte)
            ElencoByte.Clear()

            ' With bounds 0 and APPLI_START, the loop below fills APPLI_START + 1 entries with
            ' 0xFF, the value Load_Line treats as nothing to send. ValByteTotali is taken from
            ' these starting bounds, before Store_Line moves them.
            pMinAddr = 0                         ' [Byte]Load Code starts from here
            pMaxAddr = APPLI_START               ' [Byte]Load Code Max Limit

            ValByteTotali = pMaxAddr - pMinAddr

            For i = pMinAddr To pMaxAddr Step 1
                ElencoByte.Add(&HFF)
            Next i

            ReadFile = New StreamReader(NomeFileApply, Encoding.UTF8)

            ' Only S1 (16-bit address) and S2 (24-bit address) records are stored; every other
            ' record type falls through the Select. A line shorter than two characters makes
            ' Substring throw, which ends the transfer through the general Catch.
            While Not ReadFile.EndOfStream
                FileLine = ReadFile.ReadLine()
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))

                LineaHex = ""
                For j = 2 To FileLine.Length - 4 Step 2
                    LineaHex = LineaHex + If(Convert.ToInt32(FileLine.Substring(j, 2), 16) = 0, " "c, Convert.ToChar(Convert.ToInt32(FileLine.Substring(j, 2), 16)))
                Next j

                Select Case FileLine.Substring(0, 2)
                    Case "S1"
                        Store_Line(FileLine, False)
                    Case "S2"
                        Store_Line(FileLine, True)
                End Select
            End While

            ' The whole file is parsed before any byte goes to the device, so a malformed record
            ' aborts the transfer before the handshake starts.
            ReadFile.Close()

            ValByteTX = 0
            LabelStato = ResourcesLang(314)

            ' Controllo se siamo in Boot
            For i = 1 To 11
                ' First handshake step: MENU is sent once per pass until the reply holds ACK, with
                ' 10 attempts allowed; the 11th pass reports the failure. The three loops that
                ' follow test i >= 10, so they allow 9 attempts each.
                LabelStato = ResourcesLang(404) + " " + i.ToString + " sec."
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
                If i > 10 Then
                    ReadFile.Close()
                    Transmission_Error(ResourcesLang(317))
                    Exit Sub
                End If

                Response = Ker_Command("MENU", False, Convert.ToChar(ACK))

                If Response.Contains(Convert.ToChar(ACK)) = True Then Exit For
            Next i

            ' Attendo che esca cosi siamo al menu!
            For i = 1 To 11
                LabelStato = ResourcesLang(314) & " " & i.ToString & " sec."
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
                If i >= 10 Then
                    ReadFile.Close()
                    Transmission_Error(ResourcesLang(407))
                    Exit Sub
                End If
                ' Second step: menu is repeated until the reply contains the text ok.
                Response = Ker_Command("menu", False, "ok")
                If Response.Contains("ok") = True Then Exit For
            Next i

            For i = 1 To 11
                LabelStato = ResourcesLang(404) + " " + i.ToString + " sec."
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
                If i >= 10 Then
                    ReadFile.Close()
                    Transmission_Error(ResourcesLang(408))
                    Exit Sub
                End If
                ' Third step: GOD must be answered with ACK before the STX/SYN exchange below can
                ' start.
                Response = Ker_Command("GOD", False, Convert.ToChar(ACK))

                If Response.Contains(Convert.ToChar(ACK)) = True Then Exit For
            Next i

            ' Qui se il ker non estiste entra al menu kernel, se esiste, si puo far funzionare la dimostrativo flasher
            LabelStato = ResourcesLang(307)
            For i = 1 To 11
                LabelStato = ResourcesLang(307) + ResourcesLang(314) + " " + i.ToString + " sec."
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
                If i >= 10 Then
                    ReadFile.Close()
                    Transmission_Error(ResourcesLang(308))
                    Exit Sub
                End If
                ' Fourth step: a single STX character is sent and SYN is awaited. Unlike the
                ' earlier commands, it passes True as the second Ker_Command argument.
                Response = Ker_Command(Convert.ToChar(STX), True, Convert.ToChar(SYN))

                If Response.Contains(Convert.ToChar(SYN)) = True Then Exit For
            Next i

            LabelStato = ResourcesLang(409)
            For i = 1 To 11
                Try
                    Response = String.Empty
                    ' Final wait: nothing is sent; the code only listens and accepts either ACK or
                    ' the byte 0x0F. An exception from the wait is caught here and reported with
                    ' the same message as running out of attempts, so it never reaches the outer
                    ' Catch.
                    Response = AttesaRS232Stringa(Convert.ToChar(ACK), False, TimeOutTx)
                    If Response.Contains(Convert.ToChar(ACK)) Or Response.Contains(Convert.ToChar(&HF)) Then Exit For

                    LabelStato = ResourcesLang(410) & " " & i.ToString & " sec."

                    If i >= 10 Then
                        ReadFile.Close()
                        Transmission_Error(ResourcesLang(411))
                        Exit Sub
                    End If
                Catch ex As Exception
                    ReadFile.Close()
                    Transmission_Error(ResourcesLang(411))
                    Exit Sub
                End Try

                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))

            Next i

            '################## Load Code ##################
            LabelStato = ResourcesLang(322)

            Address = APPLI_START
            ' Code area: j steps 0, LOAD_LEN, 2*LOAD_LEN and so on while j stays at or below
            ' 32640, sending one block per step from APPLI_START upward. Load_Line skips blocks
            ' that are entirely 0xFF without writing anything, and a False result stops the
            ' transfer.
            For j = 0 To 32640 Step LOAD_LEN
                System.Threading.Thread.Sleep(1)                'Pause thread for one millisecond to allow UI update and to catch button pressing
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
                Dim Load_lineRet As Boolean = Load_Line(Address, LOAD_LEN, True)
                If Load_lineRet = False Then
                    ReadFile.Close()
                    Transmission_Error(ResourcesLang(405))
                    Exit Sub
                End If
                ValByteTX = j - pMinAddr
                Address = Address + LOAD_LEN
            Next j

            '################## Load Pages ##################
            Address = PAGES_START
            ' Page area: the same block loop, starting at PAGES_START. Its progress value adds
            ' 32768, so the counter continues from where the code area stopped.
            For k = 0 To 32640 Step LOAD_LEN
                System.Threading.Thread.Sleep(1)                'Pause thread for one millisecond to allow UI update and to catch button pressing
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
                Dim Load_lineRet As Boolean = Load_Line(Address, LOAD_LEN, True)
                If Load_lineRet = False Then
                    ReadFile.Close()
                    Transmission_Error(ResourcesLang(324))
                    Exit Sub
                End If
                ValByteTX = k - pMinAddr + 32768
                Address = Address + LOAD_LEN
            Next k

            '################## Reset ##################
            If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
            ' Load_End sends 132 bytes of 0xFF and waits for ACK. It also returns True when
            ' cancelled, which is why FlgAnnulla is tested again just after this.
            If Load_End(132) = False Then
                ReadFile.Close()
                Transmission_Error(ResourcesLang(324))
                Exit Sub
            End If

            If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))

            ReadFile.Close()

            ' Progress is set to the total so it reads complete, whatever value the per-block
            ' counter reached.
            ValByteTX = ValByteTotali
            LabelStato = ResourcesLang(325)     'Operation completed successfully:

            Termina()

            Messaggio = ResourcesLang(325)
            Titolo = ResourcesLang(607)

            FlgOK = True
            FlgClose = True

        Catch ex As ApplicationException
            ' Every FlgAnnulla check throws ApplicationException, which lands here with the cancel
            ' message. ReadFile can be Nothing if the cancel or failure happened before the file
            ' was opened.
            Termina()
            If ReadFile IsNot Nothing Then ReadFile.Close()
            Messaggio = ResourcesLang(316)
            Titolo = ResourcesLang(191)
            FlgOK = False
            FlgClose = True
        Catch ex As Exception
            ' Any other exception, such as a serial-port error or a hex parse error, is reported
            ' with its own message text.
            Termina()
            If ReadFile IsNot Nothing Then ReadFile.Close()
            Messaggio = ex.Message
            Titolo = ResourcesLang(112)
            FlgOK = False
            FlgClose = True
        End Try

    End Sub

    ' Carica la linea nell'array ele elenco pagine
    Public Sub Store_Line(Line As String, FlgS20 As Boolean)
        ' Decodes one S1 or S2 record into ElencoByte. The count field covers address, data and
        ' checksum, so the data length is count - 3 for S1 (2 address bytes) and count - 4 for S2
        ' (3 address bytes). Example: a line starting S1130100 has count 0x13 = 19 and address
        ' 0x0100, so 16 data bytes are read from character 8; for S2 the data starts at character
        ' 10. Each byte goes to index address + n - APPLI_START, so index 0 stands for address
        ' APPLI_START.
        Dim Indirizzo As Integer 'In Bytes
        Dim DataWordCnt As Integer = Convert.ToInt32(Line.Substring(2, 2), 16) ' Conta bytes da caricare
        Dim i, z As Integer
        Dim ValHex As String

        ' Recupera l'indirizzo
        If FlgS20 Then Indirizzo = Convert.ToInt32(Line.Substring(4, 6), 16) Else Indirizzo = Convert.ToInt32(Line.Substring(4, 4), 16)

        ' Indirizzo di fine linea
        Indirizzo = Indirizzo + DataWordCnt - 1
        ' The bounds are updated with the record's last byte address (start + count - 1). Example:
        ' start 0x0100 with count 0x13 gives 0x0112.
        If pMinAddr > Indirizzo Then pMinAddr = Indirizzo
        If pMaxAddr < Indirizzo Then pMaxAddr = Indirizzo

        ' Se linea S20, tutto shiftato di 2 byte!
        If FlgS20 Then
            ValHex = Line.Substring(10, (DataWordCnt - 4) * 2)
            Indirizzo = Convert.ToInt32(Line.Substring(4, 6), 16)
        Else
            ValHex = Line.Substring(8, (DataWordCnt - 3) * 2)
            Indirizzo = Convert.ToInt32(Line.Substring(4, 4), 16)
        End If

        ' Carico nell'elenco pagine
        i = 0
        For z = 0 To ValHex.Length - 2 Step 2
            ' An address below APPLI_START, or one beyond the entries filled by
            ' TxApplication36109, gives an index out of range. That throws and ends the transfer
            ' through the caller's general Catch.
            ElencoByte(Indirizzo + i - APPLI_START) = Convert.ToByte(ValHex.Substring(z, 2), 16)
            i = i + 1
        Next z
    End Sub

    ' Carica una riga nella pagina caricata dal file
    Public Function Load_Line(ByVal Address As Integer, Load_Len As Integer, Flg36109 As Boolean) As Boolean
        ' Sends one block starting at Address, unless all of its Load_Len bytes are 0xFF; in that
        ' case nothing is written and the result is True. Flg36109 picks whether ElencoByte is
        ' indexed relative to APPLI_START or by absolute address. The packet is 4 address bytes
        ' followed by DimPack data bytes. The result is False only when the reply lacks ACK within
        ' TimeOutTx.
        Dim DBytes() As Byte = {0, 0, 0, 0}
        Dim Current_Word As Byte
        Dim DataToSendStr As String
        Dim DataToSendByte(LOAD_LEN + 4) As Byte
        Dim FlgEndLine As Boolean
        Dim Index, QBytes As Integer

        FlgEndLine = False
        ' The address becomes 8 hex digits, split into 4 bytes with the most significant first.
        ' Example: 0x12345 gives "00012345" and the bytes 00 01 23 45.
        sTmp = Convert.ToString(Address, 16)
        sTmp = sTmp.PadLeft(8, "0"c)

        ' Carico indirizzi
        For i = 0 To 7 Step 2
            DBytes(Convert.ToInt32(i / 2)) = Convert.ToByte(sTmp.Substring(i, 2), 16)
        Next i

        For Index = 0 To Load_Len - 1 Step 1
            If Flg36109 Then Current_Word = ElencoByte(Address + Index - APPLI_START) Else Current_Word = ElencoByte(Address + Index)
            If Current_Word <> &HFF Then
                FlgEndLine = True
                Exit For
            End If
        Next Index

        If FlgEndLine = True Then
            ComRS232.Encoding = Encoding.Default
            ' The input buffer is emptied before writing, so a leftover byte from an earlier
            ' exchange is not read as this packet's reply.
            ComRS232.DiscardInBuffer()

            For QBytes = 0 To DimPack + 4 - 1 Step 1
                If QBytes < 4 Then
                    DataToSendByte(QBytes) = DBytes(QBytes)
                Else
                    ' Data bytes follow the 4 address bytes, so packet byte q comes from image
                    ' position Address + q - 4, minus APPLI_START when Flg36109 is set.
                    If Flg36109 Then Index = Address + QBytes - APPLI_START - 4 Else Index = Address + QBytes - 4
                    DataToSendByte(QBytes) = ElencoByte(Index)
                End If
            Next QBytes

            ComRS232.Write(DataToSendByte, 0, DimPack + 4)

            DataToSendStr = AttesaRS232Stringa(Convert.ToChar(ACK), True, TimeOutTx)
            If Not DataToSendStr.Contains(Convert.ToChar(ACK)) Then Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Ends the UART transfer by writing Num255 bytes of 0xFF and waiting 500 ms for ACK, up to 60
    ''' times. From the fourth attempt on, the burst shrinks to 4 bytes. ACK returns True, while an
    ''' exception or 60 attempts without ACK return False. A cancel request stops the retries with
    ''' True, leaving the caller to check FlgAnnulla.
    ''' </summary>
    Public Function Load_End(Num255 As Int16) As Boolean
        Dim ResINI As String
        Dim I, WindowIndex As Integer
        Dim DL() As Byte = {&H0}

        ' ReDim Preserve grows the one-element array to Num255 entries; with 132 that is indexes 0
        ' to 131, all then set to 0xFF.
        ReDim Preserve DL(Num255 - 1)
        For I = 0 To Num255 - 1
            DL(I) = &HFF
        Next I

        ' The port read timeout is the same 500 ms that each attempt below passes to
        ' AttesaRS232Stringa.
        ComRS232.ReadTimeout = 500

        For WindowIndex = 1 To 60
            Try
                If WindowIndex = 4 Then
                    Num255 = 4
                    ReDim Preserve DL(Num255 - 1)
                    For I = 0 To Num255 - 1
                        DL(I) = &HFF
                    Next I
                End If
                ComRS232.Write(DL, 0, Num255)
                ResINI = AttesaRS232Stringa(Convert.ToChar(ACK), True, 500)
                If ResINI.Contains(Convert.ToChar(ACK)) Then Return True
                LabelStato = ResourcesLang(323) & " " & WindowIndex.ToString & " sec."
            Catch ex As Exception
                Return False
            End Try
            If FlgAnnulla Then Return True
        Next WindowIndex

        Return False       ' Script not end

    End Function

#End Region

#Region " Trasmissione Applicativo S19 [CAN] "

    ''' <summary>
    ''' Streams the S19 file line by line instead of building an image. Certain marker lines trigger
    ''' a menu handshake and a clear step, then set the mode flags. FlgPageCan routes the following
    ''' lines to page sending, and FlgAppliCan routes them to Load_Appli_Can. Lines read while both
    ''' flags are False are passed over.
    ''' </summary>
    Public Sub TxApplicationCAN()
        Dim LinesFile(0) As String
        Dim Index As Integer
        Dim PageByte As Integer
        Dim Indirizzo As String
        Dim LineS19 As String
        Dim Response As String
        Dim NamePage As String
        Dim TestoLineaPage As String
        Dim Spage As String
        Dim NPageChar As Integer
        Dim ListRec() As String
        Dim IndexLine As Integer

        Try
            LinesFile = File.ReadAllLines(NomeFileApply)
            ' Here pMaxAddr and ValByteTotali count lines, not bytes. ValByteTX is capped at the
            ' total because the page grouping below also advances it.
            pMaxAddr = LinesFile.Count

            FlgPageCan = False
            FlgAppliCan = False

            pMinAddr = 0
            ValByteTotali = pMaxAddr
            ValByteTX = 0
            S8_Count = 0
            LabelStato = ResourcesLang(315)
            ' An ARM microprocessor name also selects 115200 baud, in addition to CanOpen.
            SerRem.SettingPort(If(Terminale.CanOpen OrElse Terminale.Microprocessore.Contains("ARM"), 115200, 19200))
            ComRS232.Open()

            For Index = 0 To LinesFile.Count - 1

                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
                ' The marker test uppercases each line because String.Contains is case-sensitive
                ' even under Option Compare Text. The first marker counts only when FlgTxPages is
                ' set and Terminale.FlgInvPagPlc is clear; the other two always count.
                If ValByteTX < ValByteTotali Then ValByteTX = ValByteTX + 1

                ' ------------------------------  Scarico solo la pagina  ---------------------------
                If ((LinesFile(Index).ToUpper.Contains("5061676573") And FlgTxPages And Not Terminale.FlgInvPagPlc) Or
                    LinesFile(Index).ToUpper.Contains("5365745F5570") Or
                    LinesFile(Index).ToUpper.Contains("466F6E7473")) Then

                    ' This marker asks the user first; answering No ends the transfer through
                    ' Transmission_Error with an empty message.
                    If LinesFile(Index).ToUpper.Contains("466F6E7473") AndAlso
                        MessageBox.Show(ResourcesLang(1314), ResourcesLang(1315), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                        Transmission_Error(String.Empty)
                        Exit Sub
                    End If

                    ' Same handshake as the UART path but with more attempts. MENU must be
                    ' answered with ETX, with 20 attempts and failure on the 21st pass. Then menu
                    ' must be answered with ok, with 19 attempts.
                    For i = 1 To 21
                        LabelStato = ResourcesLang(404) + " " + i.ToString + " sec."
                        If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
                        If i > 20 Then
                            Transmission_Error(ResourcesLang(317) & " [Err.1]")
                            Exit Sub
                        End If

                        Response = Ker_Command("MENU", False, Convert.ToChar(ETX))
                        If Response.Contains(Convert.ToChar(ETX)) = True Then Exit For
                    Next


                    ' Attendo che esca cosi siamo al menu!
                    For i = 1 To 21
                        LabelStato = ResourcesLang(314) + " " + i.ToString + " sec."
                        If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
                        If i >= 20 Then
                            Transmission_Error(ResourcesLang(407) & " [Err.2]")
                            Exit Sub
                        End If
                        Response = Ker_Command("menu", False, "ok")
                        If Response.Contains("ok") = True Then Exit For
                    Next

                    ' Each marker clears its own area before its mode starts, and a failed clear
                    ' stops the transfer. The three blocks run in order, so if one line matched
                    ' several markers, the flags set last decide the mode.
                    If Not Terminale.FlgInvPagPlc Then
                        If LinesFile(Index).ToUpper.Contains("5061676573") AndAlso FlgTxPages Then
                            If Not Clear_Flash() Then
                                Transmission_Error(ResourcesLang(415))
                                Exit Sub
                            End If
                            FlgPageCan = True
                            FlgAppliCan = False
                        End If
                    End If

                    If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))

                    ' The second marker starts application mode only when FlgTxPLC is set;
                    ' otherwise only the handshake above runs for it.
                    If LinesFile(Index).ToUpper.Contains("5365745F5570") AndAlso FlgTxPLC Then
                        If Not Clear_Appli() Then
                            Transmission_Error(ResourcesLang(324))
                            Exit Sub
                        End If
                        FlgPageCan = False
                        FlgAppliCan = True
                    End If

                    ' The font marker also switches to application mode, so font data goes through
                    ' Load_Appli_Can as well.
                    If LinesFile(Index).ToUpper.Contains("466F6E7473") Then
                        If Not Clear_Fonts() Then
                            Transmission_Error(ResourcesLang(324))
                            Exit Sub
                        End If
                        FlgPageCan = False
                        FlgAppliCan = True
                    End If

                End If

                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))

                ' Grouped page sending applies only in page mode, when NumColors equals
                ' APPLI_START, and only to S1, S2 or S3 data records. In every other page-mode
                ' case, lines go one by one through Load_Line_Can below.
                If FlgPageCan AndAlso NumColors = APPLI_START AndAlso LinesFile(Index).Length > 2 AndAlso
                    ((LinesFile(Index).Substring(0, 2) = "S1" OrElse LinesFile(Index).Substring(0, 2) = "S2") OrElse LinesFile(Index).Substring(0, 2) = "S3") Then

                    NPageChar = 16
                    ' Spostamento in operatore
                    If FlgPageCan Then Spage = "SA" Else Spage = "SB"


                    PageByte = 0
                    ' PageByte is the address width in hex characters: 4 for S1, 6 for S2, 8
                    ' otherwise. The address is then left-padded to 8 characters.
                    Select Case LinesFile(Index).Substring(1, 1)
                        Case "1"
                            PageByte = 4
                        Case "2"
                            PageByte = 6
                        Case Else
                            PageByte = 8
                    End Select

                    Indirizzo = LinesFile(Index).Substring(4, PageByte).PadLeft(8, "0"c)

                    ReDim ListRec(NPageChar - 1)
                    TestoLineaPage = LinesFile(Index)

                    NamePage = String.Empty
                    ' Joins the data fields of up to 16 consecutive records into NamePage. A data
                    ' field starts after type, count and address (character PageByte + 4) and
                    ' leaves out the 2-character checksum; a 42-character S1 line gives 42 - 4 - 6
                    ' = 32 hex characters. Index advances inside this loop, so the outer loop
                    ' resumes after the grouped lines. A termination record S7, S8 or S9 is
                    ' appended and then ends the group early.
                    For IndexLine = 0 To NPageChar - 1
                        ListRec(IndexLine) = TestoLineaPage.Substring(PageByte + 4, TestoLineaPage.Length - PageByte - 6)
                        NamePage = NamePage + TestoLineaPage.Substring(PageByte + 4, TestoLineaPage.Length - PageByte - 6)
                        Select Case TestoLineaPage.Substring(0, 2)
                            Case "S7", "S8", "S9"
                                Exit For
                        End Select
                        If Not (Index >= LinesFile.Count - 1 OrElse IndexLine >= NPageChar - 1) Then
                            Index = Index + 1
                            TestoLineaPage = LinesFile(Index)
                            If ValByteTX < ValByteTotali Then ValByteTX = ValByteTX + 1
                        End If
                    Next IndexLine

                    ' The group is padded with F to 0x200 = 512 hex characters (256 bytes), so
                    ' every page record has the same size.
                    NamePage = NamePage.PadRight(&H200, "F"c)

                    ' The count field is data bytes + address bytes + 1: 512/2 + 8/2 + 1 = 261,
                    ' hex 105, padded to 0105. The type is always SA here, because this block only
                    ' runs with FlgPageCan set. CC fills the checksum position.
                    LineS19 = Spage & Hex(NamePage.Length / 2 + Indirizzo.Length / 2 + 1).PadLeft(4, "0"c) & Indirizzo & NamePage

                    LineS19 += "CC"


                    InviaLineaByte(LineS19)

                    ' TimeOut
                    Response = AttesaRS232Stringa(Convert.ToChar(ACK), True, 5000)
                    ' This ACK wait is a fixed 5000 ms. The error text shows the reply, its length
                    ' and the code of its first character.
                    If Not Response.Contains(Convert.ToChar(ACK)) Then
                        Transmission_Error(ResourcesLang(413) & " [Err.3]" & vbCrLf & "TimeOut [msec]= " & TimeOutRX & " -" & Response & "- [" & Response.Length & If(Response.Length > 0, "][" & Asc(Response.Substring(0, 1)) & "]", "]"))
                        Exit Sub
                    End If

                    ' If the group ended on a termination record, an empty line is sent and must
                    ' be acknowledged. Page mode then ends, and without FlgTxPLC the file loop
                    ' stops.
                    If FlgPageCan Then
                        Select Case LinesFile(Index).Substring(1, 1)
                            Case "7", "8", "9"
                                InviaLineaByte(String.Empty)
                                Response = AttesaRS232Stringa(Convert.ToChar(ACK), True, TimeOutTx)
                                If Not Response.Contains(Convert.ToChar(ACK)) Then
                                    Transmission_Error(ResourcesLang(413) & " [Err.4]")
                                    Exit Sub
                                End If
                                FlgPageCan = False
                                If Not FlgTxPLC Then Exit For
                        End Select
                    Else
                        Select Case LinesFile(Index).Substring(1, 1)
                            Case "7", "8", "9"
                                FlgAppliCan = False
                        End Select
                    End If
                End If


                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))

                ' Outside grouped sending, every line in page mode, termination records included,
                ' goes to Load_Line_Can.
                If FlgPageCan Then
                    If NumColors = APPLI_START AndAlso LinesFile(Index).Length > 2 AndAlso
                        ((LinesFile(Index).Substring(0, 2) = "S1" OrElse LinesFile(Index).Substring(0, 2) = "S2") OrElse LinesFile(Index).Substring(0, 2) = "S3") Then
                    Else
                        If Not Load_Line_Can(LinesFile(Index)) Then
                            Transmission_Error(ResourcesLang(413) & " [Err.5]")
                            Exit Sub
                        End If
                    End If
                    If Not FlgPageCan And Not FlgTxPLC Then
                        Exit For
                    End If
                End If

                ' AndAlso keeps Load_Appli_Can from running unless application mode is on; a False
                ' result stops the transfer.
                If FlgAppliCan AndAlso Not Load_Appli_Can(LinesFile(Index)) Then
                    Transmission_Error(ResourcesLang(405))
                    Exit Sub
                End If

                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
            Next Index

            ' Riavvio terminale per caricare nuova pagina
            If Terminale.Microprocessore.Contains("ARM,SERIES") Then Ker_Command("RESET", False, Convert.ToChar(ACK)).Contains(Convert.ToChar(ACK))

            ' The ARM,SERIES reset just before this ignores its reply, so a missing ACK there does
            ' not fail the transfer.
            ValByteTX = ValByteTotali
            LabelStato = ResourcesLang(325)     'Operation completed successfully

            Termina()

            Messaggio = ResourcesLang(325)
            ' The title differs for the LogicCAN transfer type.
            Titolo = ResourcesLang(If(FlgTx = TipoTx.LogicCAN, 1127, 607))

            FlgOK = True
            FlgClose = True

        Catch ex As ApplicationException
            ' Unlike the UART path, there is no reader to close here, because File.ReadAllLines
            ' closes the file itself.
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

#End Region

End Class
