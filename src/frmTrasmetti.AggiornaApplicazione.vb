' Uploads files to a serial-connected device and reports the result through the form's shared
' fields. BootFile fills BootArray with a fixed set of text lines chosen by loader type.
' AggiornaSistemaOperativo and AggiornaApplicazione work out which file to send and check that it
' exists. EseguiProceduraTrasmissione then opens ComRS232, runs a three-step handshake, sends the
' file and an end marker, and sets Messaggio, Titolo, FlgOK and FlgClose. Sincronizzazione,
' Pausa_AA and Load_Boot are byte-level phases: a reset pulse with a zero-byte sync, a 0x55/0xAA
' check, and a length-prefixed upload in which every byte must be echoed back. Option Compare Text
' makes every string comparison here case-insensitive, including the loader-type cases and the
' checks on Comando.
Option Compare Text

Imports System.Threading
Imports System.IO.Ports
Imports System.Text

Partial Public Class frmTrasmetti
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Variabili_Locali"
#End Region
#Region "Costanti"
    ''' <summary>
    ''' Used whole (30) for the third handshake wait and divided by three for the first two; the /
    ''' operator yields the Double 10.0 there, which is converted to the parameter type of
    ''' AttesaRisposta.
    ''' </summary>
    Private Const DELAY_SEND As Integer = 30
#End Region
#Region "CreaBootloader"
    ''' <summary>
    ''' Rebuilds the shared BootArray for one loader type; the lines are stored verbatim and their
    ''' order is kept, so callers read them back exactly as added.
    ''' </summary>
    Private Sub BootFile(ByVal Tipo As String)
        'Creo un'arraylist con le stringhe di comando

        If BootArray Is Nothing Then
            ' The list is created lazily and then reused, so other code holding a reference to
            ' BootArray sees the new contents.
            BootArray = New List(Of String)
        End If

        ' Clearing first means a repeated call replaces the previous set rather than appending to
        ' it.
        BootArray.Clear()

        ' Under Option Compare Text, "2145b" matches the "2145B" case. An unrecognised Tipo falls
        ' into Case Else and leaves BootArray empty rather than unchanged.
        Select Case Tipo
            'Nuova Versione Ok
            Case Is = "2134"
                BootArray.Add("S214FFE08004807A0700FFEFFA5C000130FE065C00B2")
                BootArray.Add("S214FFE09001407FC37030550855445C00013440F69C")
                BootArray.Add("S214FFE0A05C00013C6AAE00FFE2105C0001326AAE23")
                BootArray.Add("S214FFE0B000FFE2115C0001286AAE00FFE2125C007E")
                BootArray.Add("S214FFE0C0011E6AAE00FFE213F8207A0100FFE21499")
                BootArray.Add("S214FFE0D05C00010C689E0B011A0846F454706A181F")
                BootArray.Add("S214FFE0E0FF8070607906000A5C0001027A0000FF7C")
                BootArray.Add("S214FFE0F0E2147A0100FFE234FA205C0001027904A0")
                BootArray.Add("S214FFE100019018337A0000FFE23401006B2100FF14")
                BootArray.Add("S214FFE110E210FA205C0000E87F817000790600328A")
                BootArray.Add("S214FFE1205C0000CA6A18FF807000790600965C00E3")
                BootArray.Add("S214FFE13000BC6A18FF8072007906000A5C0000AE19")
                BootArray.Add("S214FFE1407F8172007906000A5C0000A26A18FF80D1")
                BootArray.Add("S214FFE1507020790600045C0000947A0000FFE23429")
                BootArray.Add("S214FFE16001006B2100FFE210FB20110BFEFF689EF3")
                BootArray.Add("S214FFE170790600025C000076690569161716645674")
                BootArray.Add("S214FFE18069867926FFFF4702F3010BF00BF11A0BA6")
                BootArray.Add("S214FFE19046DA6A18FF807220790600045550A300FD")
                BootArray.Add("S214FFE1A047101B545860FF5A6A18FF807260FE15AE")
                BootArray.Add("S214FFE1B054706A18FF807260FE0654701888388A9A")
                BootArray.Add("S214FFE1C03888388CF8003888F830388A7F8C727038")
                BootArray.Add("S214FFE1D054707E8C737047FA3E8B7F8C72705470CF")
                BootArray.Add("S214FFE1E07E8C736047FA7F8C72602E8D54706DF054")
                BootArray.Add("S214FFE1F0790000051B5046FC1B5646F46D705470A4")
                BootArray.Add("S214FFE200680268920B700B711A0A46F4547000008D")
                ' Every case ends with this same closing line.
                BootArray.Add("S9030000FC")

                'Versione BootLoader 2145B
            Case Is = "2145B"
                'Ok Prima Versione 2145B
                BootArray.Add("S00B0000626F6F745F34356216")
                ' Only the 2145B set has an extra leading line before its data lines; the other
                ' three sets start directly with data lines.
                BootArray.Add("S214FFD08040FE64663231343504807A0700FFE87E5E")
                BootArray.Add("S214FFD090790620005C0002225C0001ECFE065C00C4")
                BootArray.Add("S214FFD0A001FC7FC37030550855445C0001F040F624")
                BootArray.Add("S214FFD0B05C0001F86AAE00FFE0805C0001EE6AAE3D")
                BootArray.Add("S214FFD0C000FFE0815C0001E46AAE00FFE0825C00E6")
                BootArray.Add("S214FFD0D001DA6AAE00FFE083F8807A0100FFE084A1")
                BootArray.Add("S214FFD0E05C0001C8689E0B011A0846F454706A1863")
                BootArray.Add("S214FFD0F0FF807060790600025C0001BE7A0000FFC8")
                BootArray.Add("S214FFD100E0847A0100FFE104FA805C0001BE790644")
                BootArray.Add("S214FFD11000016BA600FFE20618EE6AAE00FFE2040F")
                BootArray.Add("S214FFD1207A0000FFE10401006B2100FFE080FA8037")
                BootArray.Add("S214FFD1305C0001986B2600FFE20679260006420691")
                BootArray.Add("S214FFD140790500C840047905001E5C00010E6A18C8")
                BootArray.Add("S214FFD150FF807020790600045C00015E7A0000FF05")
                BootArray.Add("S214FFD160E0847A0100FFE1047A0200FFE184010017")
                BootArray.Add("S214FFD1706B2300FFE080FE806AAE00FFE207FEFF43")
                BootArray.Add("S214FFD18068BE790600025C000130690669351D56E7")
                BootArray.Add("S214FFD1904708FE016AAE00FFE2046B2600FFE206C8")
                BootArray.Add("S214FFD1A07926000642066916645669A669061715AB")
                BootArray.Add("S214FFD1B0645669966A2E00FFE2071A0E47106AAE9B")
                BootArray.Add("S214FFD1C000FFE2070B800B810B820B8340B06A18CF")
                BootArray.Add("S214FFD1D0FF807220790600045C0000DE6B2600FFED")
                BootArray.Add("S214FFD1E0E20679260006423201006DF001006DF17D")
                BootArray.Add("S214FFD1F001006DF27A0000FFE18401006B2100FF61")
                BootArray.Add("S214FFD200E080FA805C0000C401006D7201006D7161")
                BootArray.Add("S214FFD21001006D707905000A55426A2E00FFE20490")
                BootArray.Add("S214FFD22047286B2600FFE2060B066BA600FFE2060A")
                BootArray.Add("S214FFD230792603E85860FEE06A18FF807260790678")
                BootArray.Add("S214FFD24000645C000074FE1554706A18FF807260FC")
                BootArray.Add("S214FFD250790600645C000062FE0654707F817000F1")
                BootArray.Add("S214FFD2607906003255546A18FF8070000D56554AED")
                BootArray.Add("S214FFD2706A18FF8072007906000A553E7F817200A9")
                BootArray.Add("S214FFD2807906000A553454701888388A3888388CDE")
                BootArray.Add("S214FFD290F8003888F830388A7F8C727054707E8C2D")
                BootArray.Add("S214FFD2A0737047FA3E8B7F8C727054707E8C7360FF")
                BootArray.Add("S214FFD2B047FA7F8C72602E8D54706DF079000005F2")
                BootArray.Add("S214FFD2C01B5046FC1B5646F46D70547068026892FD")
                BootArray.Add("S20EFFD2D00B700B711A0A46F4547037")
                BootArray.Add("S9030000FC")
                'Fine Prima Versione
            Case Is = "2148A"
                BootArray.Add("S214FFE08040FE64663231343904807A0700FFEFFAC7")
                BootArray.Add("S214FFE0905C0001ECFE065C0001FC7FC37030550897")
                BootArray.Add("S214FFE0A055445C0001F040F65C0001F86AAE00FFE4")
                BootArray.Add("S214FFE0B0E2D45C0001EE6AAE00FFE2D55C0001E44C")
                BootArray.Add("S214FFE0C06AAE00FFE2D65C0001DA6AAE00FFE2D776")
                BootArray.Add("S214FFE0D0F8807A0100FFE2D85C0001C8689E0B0159")
                BootArray.Add("S214FFE0E01A0846F454706A18FF80706079060002BA")
                BootArray.Add("S214FFE0F05C0001BE7A0000FFE2D87A0100FFE35819")
                BootArray.Add("S214FFE100FA805C0001BE790600016BA600FFE45AA8")
                BootArray.Add("S214FFE11018EE6AAE00FFE4587A0000FFE3580100ED")
                BootArray.Add("S214FFE1206B2100FFE2D4FA805C0001986B2600FFAB")
                BootArray.Add("S214FFE130E45A792600064206790500C840047905A8")
                BootArray.Add("S214FFE140001E5C00010E6A18FF807020790600042E")
                BootArray.Add("S214FFE1505C00015E7A0000FFE2D87A0100FFE35818")
                BootArray.Add("S214FFE1607A0200FFE3D801006B2300FFE2D4FE80B3")
                BootArray.Add("S214FFE1706AAE00FFE45BFEFF68BE790600025C0045")
                BootArray.Add("S214FFE1800130690669351D564708FE016AAE00FF75")
                BootArray.Add("S214FFE190E4586B2600FFE45A792600064206691605")
                BootArray.Add("S214FFE1A0645669A669061715645669966A2E00FFB7")
                BootArray.Add("S214FFE1B0E45B1A0E47106AAE00FFE45B0B800B8130")
                BootArray.Add("S214FFE1C00B820B8340B06A18FF807220790600042A")
                BootArray.Add("S214FFE1D05C0000DE6B2600FFE45A7926000642321A")
                BootArray.Add("S214FFE1E001006DF001006DF101006DF27A0000FF95")
                BootArray.Add("S214FFE1F0E3D801006B2100FFE2D4FA805C0000C484")
                BootArray.Add("S214FFE20001006D7201006D7101006D707905000AE5")
                BootArray.Add("S214FFE21055426A2E00FFE45847286B2600FFE45A53")
                BootArray.Add("S214FFE2200B066BA600FFE45A792603E85860FEE06B")
                BootArray.Add("S214FFE2306A18FF807260790600645C000074FE1541")
                BootArray.Add("S214FFE24054706A18FF807260790600645C00006292")
                BootArray.Add("S214FFE250FE0654707F8170007906003255546A18A6")
                BootArray.Add("S214FFE260FF8070000D56554A6A18FF8072007906C7")
                BootArray.Add("S214FFE270000A553E7F8172007906000A55345470B5")
                BootArray.Add("S214FFE2801888388A3888388CF8003888F830388A02")
                BootArray.Add("S214FFE2907F8C727054707E8C737047FA3E8B7F8CC7")
                BootArray.Add("S214FFE2A0727054707E8C736047FA7F8C72602E8D0E")
                BootArray.Add("S214FFE2B054706DF0790000051B5046FC1B5646F463")
                BootArray.Add("S214FFE2C06D705470680268920B700B711A0A46F4F0")
                BootArray.Add("S208FFE2D05470000082")
                BootArray.Add("S9030000FC")
                'Fine Versione Loader
                'Versione Loader 36109
            Case Is = "36109"
                'Inizio Nuovo BootLoader 36109
                BootArray.Add("S214FFF78004807A0700FFFEEE5518FE0655507A06EF")
                BootArray.Add("S214FFF7900000000001006BA000FFFB805C0000760D")
                BootArray.Add("S214FFF7A040FA18886AA800FFFFAA6AA800FFFFA809")
                BootArray.Add("S214FFF7B06AA800FFFFAC6A2800FFFFA911086AA825")
                BootArray.Add("S214FFF7C000FFFFA9F8006AA800FFFFA8F8306AA8A4")
                BootArray.Add("S214FFF7D000FFFFAA6A3800FFFFAC727054706A30F1")
                BootArray.Add("S214FFF7E000FFFFAC737047F66AAE00FFFFAB5470C6")
                BootArray.Add("S214FFF7F06A3000FFFFAC736047F66A2E00FFFFAD6E")
                BootArray.Add("S214FFF80054706DF0790000011B5046FC1B5646F401")
                BootArray.Add("S20AFFF8106D705470547089")
                BootArray.Add("S214FFF816FEFD6AAE00FFFFE5FE806AAE00FFFF9BB9")
                BootArray.Add("S214FFF8265EFFFA4001006B2600FFFB8055065EFF73")
                BootArray.Add("S214FFF836F7DE54706DF001006DF101006DF2010008")
                BootArray.Add("S214FFF8466DF301006DF40FE1793700101888A88074")
                BootArray.Add("S214FFF85644200C8E175617F678606A2D00FFFB8439")
                BootArray.Add("S214FFF8660C8E175617F678606AAD00FFFC04880103")
                BootArray.Add("S214FFF87640DCFE406AAE00FFFF90790600015EFFA1")
                BootArray.Add("S214FFF886F80201006FF1000419666FF600027906AA")
                BootArray.Add("S214FFF89600015EFFF80218EE68FE6F760002792614")
                BootArray.Add("S214FFF8A6000644067906000F4004790600646DF6E6")
                BootArray.Add("S214FFF8B67A0500FFFC0401006F7600065EFFF9D2AC")
                BootArray.Add("S214FFF8C60B87FE446AAE00FFFF90790600045EFFD4")
                BootArray.Add("S214FFF8D6F80201006F7100047A0200FFFB847A04C7")
                BootArray.Add("S214FFF8E600FFFC047A0600FFFC8401006FF60008A2")
                BootArray.Add("S214FFF8F601006F76000401006FF6000C1888A8401A")
                BootArray.Add("S214FFF9064470FEFF689E18EEAE0244048E0140F871")
                BootArray.Add("S214FFF91601006F75000C695669251D564704F001F0")
                BootArray.Add("S214FFF92668F06F7E0002792E0006441E0C8B175376")
                BootArray.Add("S214FFF93617F378306A2000FFFC040C0B17530D3EB6")
                BootArray.Add("S214FFF946646E01006F73000869BE1716645669C6B3")
                BootArray.Add("S214FFF9560BD10BD201006F7600080BD66FF6000AA6")
                BootArray.Add("S214FFF96601006F76000C0BD66FF6000E0BD48801DF")
                BootArray.Add("S214FFF976408CFE406AAE00FFFF90790600025EFFEF")
                BootArray.Add("S214FFF986F8026F7600020B566FF600021B567926B4")
                BootArray.Add("S214FFF99601F44406687E5860FEF418EE6AAE00FF71")
                BootArray.Add("S214FFF9A6FF90790607D05EFFF802687E4704FE15CD")
                BootArray.Add("S214FFF9B64002FE067917001001006D7401006D7394")
                BootArray.Add("S214FFF9C601006D7201006D716D7054706DF001006F")
                BootArray.Add("S214FFF9D66DF11888A880440C6C500FE10B76689082")
                BootArray.Add("S214FFF9E6880140F0FE506AAE00FFFF901966792642")
                BootArray.Add("S214FFF9F6001444040B5640F6FE516AAE00FFFF9015")
                BootArray.Add("S214FFFA0619666F75000A1D5644040B5640F4FE50E1")
                BootArray.Add("S214FFFA166AAE00FFFF9019667926000244040B566D")
                BootArray.Add("S214FFFA2640F6FE406AAE00FFFF9019667926000292")
                BootArray.Add("S214FFFA3644040B5640F65AFFF9CA01106DF05EFFF6")
                BootArray.Add("S214FFFA46F7F00CE817500C8018885EFFF7F017568D")
                BootArray.Add("S214FFFA5609605EFFF7F00CE917510C9118995EFFE7")
                BootArray.Add("S214FFFA66F7F017560961177001006BA000FFFB80C1")
                BootArray.Add("S214FFFA7601006B2600FFFB800D6E196601006BA664")
                BootArray.Add("S214FFFA8600FFFB80177101006B2600FFFB800A96BE")
                BootArray.Add("S214FFFA9601006BA600FFFB801888A88044165EFF51")
                BootArray.Add("S214FFFAA6F7F00C8D175517F578506AAE00FFFB84F6")
                BootArray.Add("S20EFFFAB6880140E601106D715470E0")
                BootArray.Add("S9030000FC")
                'Fine nuovo BootLoader 36109
            Case Else

        End Select
    End Sub
#End Region
#Region "Procedure di Aggiornamento Applicazione e Sistema Operativo"
    ''' <summary>
    ''' Prepares a system update. It zeroes the progress counters, builds NomeFileSys and returns
    ''' whether that file exists. EseguiProceduraTrasmissione("SYS") later reads NomeFileSys, so
    ''' this call has to come first.
    ''' </summary>
    Public Function AggiornaSistemaOperativo() As Boolean
        Dim FlgEsiste As Boolean
        ValByteTX = 0
        ValByteTotali = 0

        ' The two parts are joined as they are, with no separator inserted.
        NomeFileSys = SysDlcDirectory & Terminale.PathSys
        ' FileEsiste does more than test the file. When it is missing, it also sets the error
        ' message and flags and closes the form.
        FlgEsiste = FileEsiste(NomeFileSys)

        Return FlgEsiste

    End Function
    ''' <summary>
    ''' Runs one complete transfer for the command passed in, which in this file is "SYS", "PAG" or
    ''' "GOD". Each failure path calls Termina, fills Messaggio and Titolo and sets FlgClose; only
    ''' the Versione_D plus "PAG" path returns without doing so.
    ''' </summary>
    Public Sub EseguiProceduraTrasmissione(ByVal Comando As Object)
        Try
            LabelStato = ResourcesLang(315)
            'Imposto la velocità

            SerRem.SettingPort(19200)
            ' SerialPort.Open throws if the port is already open, so callers must close ComRS232
            ' between two runs.
            ComRS232.Open()
            ComRS232.ReadTimeout = 1000
            'Verifico se l'utente ha premuto il pulsante annulla
            If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316)) 'Operazione Annullata dall'utente

            'Sincronizzazione con il DLC
            ComRS232.DiscardInBuffer()
            ' The frame is built as STX, "00", the command, checksum, ETX. For "SYS" this gives
            ' STX + "00SYS" + checksum + ETX, and the checksum covers only "00SYS", never the
            ' framing characters.
            sTmp = "00" & Comando.ToString
            'Calcolo del Check Sum
            sTmp = Convert.ToChar(2) & sTmp & SerRem.CalcolaCheck(sTmp) & Convert.ToChar(3)
            'Invio della stringa di sincronizzazione 
            ComRS232.Write(sTmp)
            ' First of three waits. A false result ends the procedure with message 317 and leaves
            ' the port handling to Termina.
            If Not AttesaRisposta(DELAY_SEND / 3, 6, sTmp, True, 315) Then                           'Attesa della Risposta
                'Sincronizzazione Fallita
                Termina()
                Messaggio = ResourcesLang(317)
                Titolo = ResourcesLang(112)
                ' Same reporting pattern as every failure path: FlgOK False marks an error and
                ' FlgClose True asks the form to close.
                FlgOK = False : FlgClose = True                                                                             'Comando chiusura del Form e Comando Errore
                Return
            End If

            'VERIFICA FLAG ANNULLA
            If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316)) 'Operazione Annullata dall'utente

            LabelStato = "PLC OK !"
            LabelStato = ResourcesLang(318)

            'INVIO DELLA SINCRONIZZAZIONE PLC
            sTmp = Convert.ToChar(2)
            ComRS232.DiscardInBuffer()
            ' The second step sends a bare STX, with no command or checksum.
            ComRS232.Write(sTmp)
            ' This wait uses 22 where the other two use 6, and reports failure as message 320.
            If Not AttesaRisposta(DELAY_SEND / 3, 22, sTmp, True, 318) Then  'Attesa della Risposta 
                'Errore di Sincronizzazione con il PLC
                Termina()
                Messaggio = ResourcesLang(320)
                Titolo = ResourcesLang(112)
                FlgOK = False : FlgClose = True
                Return
            End If

            'VERIFICA FLAG ANNULLA
            If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316)) 'Operazione Annullata dall'utente
            LabelStato = ResourcesLang(319)
            ' Nothing is written before this wait; it listens for a further reply after the second
            ' step, with the full DELAY_SEND.
            If Not AttesaRisposta(DELAY_SEND, 6, sTmp, True, 319) Then  'Attesa della Risposta DLC=1 Controllo
                Termina()
                Messaggio = ResourcesLang(405)
                Titolo = ResourcesLang(112)
                FlgOK = False : FlgClose = True
                Return
            End If

            'VERIFICA FLAG ANNULLA
            If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316)) 'Operazione Annullata dall'utente
            LabelStato = ResourcesLang(321)

            ' Fixed pause of ERASE_TIME between the handshake and the data transfer.
            Thread.Sleep(ERASE_TIME)

            LabelStato = ResourcesLang(322)
            'Load Sys
            Dim NomeFile As String = String.Empty
            ' Any command other than "SYS" sends NomeFileApply. This relies on
            ' AggiornaApplicazione or EseguiAggiornaApplicazioneVersioneD having set it
            ' beforehand.
            If Comando.ToString = "SYS" Then
                NomeFile = NomeFileSys
            Else
                NomeFile = NomeFileApply
            End If

            ' A failed load and a failed end marker both end with the same "transfer failed"
            ' message 407.
            If Not LoadFileS20(NomeFile) Then
                'Non è possibile eseguire l'operazione
                Termina()
                Messaggio = ResourcesLang(407)     'Trasferimento fallito
                Titolo = ResourcesLang(112)
                FlgOK = False : FlgClose = True
                Return
            End If

            'Invio la fine del file
            If Not Load_End(32) Then
                'Non è possibile eseguire l'operazione
                Termina()
                Messaggio = ResourcesLang(407)       'Trasferimento fallito
                Titolo = ResourcesLang(112)
                FlgOK = False : FlgClose = True
                Return
            End If

            'VERIFICA FLAG ANNULLA
            If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316)) 'Operazione Annullata dall'utente
            ' A system update with FlgLoadAppli set closes with an empty message and title, so no
            ' text is shown for that success. And evaluates both sides here.
            If Comando.ToString = "SYS" And FlgLoadAppli Then
                LabelStato = ResourcesLang(325)                 '"Chiusura Programma"
                Termina()
                Messaggio = ""
                Titolo = ""
                FlgOK = True : FlgClose = True
            Else
                ' The block is skipped only when Versione_D is true and Comando is "PAG". In that
                ' case nothing is reported or closed and the port stays open, which
                ' EseguiAggiornaApplicazioneVersioneD handles.
                If Not Terminale.Versione_D Or Comando.ToString <> "PAG" Then
                    LabelStato = ResourcesLang(325)                 '"Chiusura Programma"
                    Termina()
                    'Caso in cui aggiorno sys o Applicazione
                    'o senza sincronizzazione del Display
                    If Not Terminale.Opzioni(1) Then
                        Messaggio = ResourcesLang(325)        '"Chiusura Programma"
                        ' With Opzioni(1) off, the title picks resource 421 for "SYS" and 607 for
                        ' any other command.
                        Titolo = ResourcesLang(If(Comando.ToString = "SYS", 421, 607))
                        FlgOK = True : FlgClose = True
                    Else
                        If Comando.ToString = "SYS" Then
                            Messaggio = ResourcesLang(325)           '"Chiusura Programma"
                            Titolo = ResourcesLang(421)
                            FlgOK = True : FlgClose = True
                        Else
                            LabelStato = ResourcesLang(314)          '"Reset Dispositivo..."
                            ' Fixed 9-second wait for the device reset before pages.s20 is looked
                            ' up and sent.
                            Thread.Sleep(9000)

                            If Terminale.Plc Then
                                ' With Plc set, pages.s20 is taken from the PathSys folder. For
                                ' PathSys "a\b\sys.s20", Substring up to the last backslash gives
                                ' "a\b", so the path becomes SysDlcDirectory & "a\b\pages.s20".
                                Dim wDir As String = SysDlcDirectory & Terminale.PathSys.Substring(0, Terminale.PathSys.LastIndexOf("\"))
                                NomeFilePages = wDir & "\pages.s20"
                            Else
                                NomeFilePages = WorkDirectory & "\pages.s20"
                            End If
                            ' If pages.s20 is absent, FileEsiste reports it as an error and closes
                            ' the form instead of sending it.
                            If FileEsiste(NomeFilePages) Then
                                'Inizio trasferimento del programma Pages.s20
                                InviaProgrammaPlc()
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As ApplicationException   'Gestione delle eccezzioni volontarie
            ' The cancel checks above raise ApplicationException, so cancellation is reported with
            ' text 316 and title 191 rather than as a fault.
            Termina()
            Messaggio = ResourcesLang(316)
            Titolo = ResourcesLang(191)
            FlgOK = False : FlgClose = True
        Catch ex As Exception              'Gestione delle eccezzioni casuali
            ' Any other exception, including port errors from Open or Write, shows its own message
            ' under the error title.
            Termina()
            Messaggio = ex.Message
            Titolo = ResourcesLang(112)
            FlgOK = False : FlgClose = True
        End Try
    End Sub

    ''' <summary>
    ''' Picks the application file from two flags: LadderInterpretato with Versione_D gives
    ''' pages.s20, LadderInterpretato alone gives user.s20, and otherwise plc.s20. All three sit in
    ''' the PathSys folder. It stores the choice in NomeFileApply and returns whether the file
    ''' exists.
    ''' </summary>
    Public Function AggiornaApplicazione() As Boolean
        Dim NomeDirectory As String
        ' This local shadows the form field FlgOK. FileEsiste still sets the field on failure; the
        ' local only holds the return value.
        Dim FlgOK As Boolean
        ' If PathSys contains no backslash, LastIndexOf returns -1 and Substring(0, -1) throws
        ' ArgumentOutOfRangeException.
        NomeDirectory = SysDlcDirectory & Terminale.PathSys.Substring(0, Terminale.PathSys.LastIndexOf("\"))

        If Terminale.LadderInterpretato Then '=1
            If Terminale.Versione_D Then
                NomeFileApply = NomeDirectory & "\pages.s20"
            Else
                NomeFileApply = NomeDirectory & "\user.s20"
            End If
        Else
            NomeFileApply = NomeDirectory & "\plc.s20"
        End If

        FlgOK = FileEsiste(NomeFileApply)

        Return FlgOK
    End Function
    ''' <summary>
    ''' Returns whether the file exists. On a missing file it also builds the message from resources
    ''' 109 and 110 around the path, sets the error flags and closes the form, so callers only need
    ''' to return.
    ''' </summary>
    Private Function FileEsiste(ByVal NomeFile As String) As Boolean
        If Not IO.File.Exists(NomeFile) Then
            'Non esiste il file
            Messaggio = ResourcesLang(109) & NomeFile & " " & ResourcesLang(110)
            Titolo = ResourcesLang(111)
            FlgOK = False : FlgClose = True          'Comando chiusura del Form e Comando Errore
            ' The form is closed from inside the check, so code after a false result must not rely
            ' on the form still being open.
            Me.Close()
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Runs the Versione_D sequence: first pages (if FlgTxPages), then user.s20 (if FlgTxPLC). It
    ''' stops between the two on cancel, or when the pages run ended with FlgClose set and FlgOK
    ''' false.
    ''' </summary>
    Public Sub EseguiAggiornaApplicazioneVersioneD()
        Try
            'Inizio programma
            If FlgTxPages Then
                EseguiProceduraTrasmissione("PAG") 'Carica il file Pages versione D
                ' The port is closed here because the next EseguiProceduraTrasmissione call opens
                ' it again and Open would throw on a port that is already open.
                If ComRS232 IsNot Nothing Then ComRS232.Close()
            End If

            'VERIFICA FLAG ANNULLA
            If FlgAnnulla OrElse (FlgTxPages AndAlso FlgClose AndAlso Not FlgOK) Then Exit Sub

            ' Without FlgTxPLC the sequence ends as a success with title 607. This is also the
            ' result after a pages run that left the flags unset.
            If FlgTxPLC Then
                'UpDate dell'applicativo
                Thread.Sleep(DELAY_SHOW)
                ' Always user.s20 here, whatever the value of LadderInterpretato, unlike
                ' AggiornaApplicazione.
                NomeFileApply = SysDlcDirectory & Terminale.PathSys.Substring(0, Terminale.PathSys.LastIndexOf("\")) & "\user.s20"
                If Not FileEsiste(NomeFileApply) Then Exit Sub 'Non esiste il file
                ' For "GOD", NomeFileApply set just above is the file that
                ' EseguiProceduraTrasmissione sends.
                EseguiProceduraTrasmissione("GOD")
            Else
                LabelStato = ResourcesLang(325)                               '"Chiusura Programma"
                Termina()
                Messaggio = ResourcesLang(325)                                '"Chiusura Programma"
                Titolo = ResourcesLang(607)
                FlgOK = True : FlgClose = True
            End If
        Catch ex As Exception   'Gestione delle eccezzioni causali
            ' Catches anything thrown outside EseguiProceduraTrasmissione's own handler, such as
            ' the Substring error on a PathSys with no backslash.
            Termina()
            Messaggio = ex.Message
            Titolo = ResourcesLang(112)
            FlgOK = False : FlgClose = True
        End Try
    End Sub
#End Region
#Region "Fasi Trasferimento terminale"
    ''' <summary>
    ''' Resets the device through the modem lines, then tries up to ten times to get a zero byte
    ''' echoed back. It returns True on an echo or on cancel, and False after ten misses or on any
    ''' exception.
    ''' </summary>
    Private Function Sincronizzazione() As Boolean
        Dim Sincro As Boolean = False
        Dim ValorePreso As String
        Dim Attesa As Integer = 0
        Dim i As Byte

        'Invia la sequenza di reset per riportare il computer in modalità di download
        LabelStato = ResourcesLang(307)

        'Invio la sequenza di sincronizzazione per raggiungere lo stato Reset
        ComRS232.DtrEnable = False
        ' Reset pulse: both lines go low before opening, both go high after 500 ms, and RTS drops
        ' again after 300 ms while DTR stays high.
        ComRS232.RtsEnable = False
        ComRS232.Open()
        Thread.Sleep(500)
        ComRS232.RtsEnable = True
        ComRS232.DtrEnable = True
        Thread.Sleep(300)
        ComRS232.RtsEnable = False     'Fine sequenza reset del DLC

        ComRS232.ReadTimeout = 1000
        ' i is a Byte and the status label shows it as the attempt count.
        For i = 1 To 10
            Try
                'VERIFICA FLAG ANNULLA
                If FlgAnnulla Then Return True
                ' Stale input is discarded before each attempt, so only a reply to this write can
                ' match.
                ComRS232.DiscardInBuffer()
                ComRS232.Write(Convert.ToChar(0))                  'Invio sequenza 00

                ' The first received character must have code 0; an empty reply counts as a miss
                ' and the loop tries again.
                ValorePreso = AttesaRS232Integer(0, True, TimeOutTx)
                If (ValorePreso.Length > 0 AndAlso Asc(ValorePreso.Substring(0, 1)) = 0) Then
                    Sincro = True
                    Exit For
                End If
                LabelStato = ResourcesLang(307) & " " & i.ToString & " sec."

            Catch ex As Exception
                ' An exception ends the whole sync at once, without the remaining attempts.
                Return False
            End Try
        Next

        ' Because cancel also returns True, callers must check FlgAnnulla separately to tell a
        ' cancel from a real sync.
        Return Sincro
    End Function
    ''' <summary>
    ''' Sends 0x55 and returns True only if the first character received within 5000 ms has code
    ''' 0xAA.
    ''' </summary>
    Private Function Pausa_AA() As Boolean
        Dim Loader_OK As Boolean

        LabelStato = ResourcesLang(309)
        ComRS232.ReadTimeout = 5000
        ' If the port is closed, nothing is sent but the wait still runs.
        If ComRS232.IsOpen Then ComRS232.Write(Convert.ToChar(&H55))
        Dim ValorePreso As String = AttesaRS232Integer(&HAA, True, 5000)

        If ValorePreso.Length > 0 AndAlso Asc(ValorePreso.Substring(0, 1)) = &HAA Then
            Loader_OK = True
        Else
            Loader_OK = False
        End If

        Return Loader_OK
    End Function
    ''' <summary>
    ''' Uploads the byte list from CreaListaBootIni. It sends the count as two bytes, then each
    ''' byte, waiting for that byte's echo, then a final reply. It returns True only if every echo
    ''' matched and the final reply starts with 0xAA, and also returns True on cancel.
    ''' </summary>
    Private Function Load_Boot() As Boolean
        Dim Send_OK As Boolean      'Se è andato tutto bene
        Dim Azzera As Boolean
        ElencoByte = New List(Of Byte)
        ElencoByte.Clear()
        LabelStato = ResourcesLang(311)

        'Inizio a inviare il file da scaricare
        ElencoByte = CreaListaBootIni()

        ValByteTX = 0
        ' ValByteTX and ValByteTotali are the progress pair; ValByteTX moves from 0 towards the
        ' total during the loop.
        ValByteTotali = ElencoByte.Count

        ComRS232.ReadTimeout = 2000

        If ComRS232.IsOpen Then
            ' Char writes go through this encoding. The two length bytes and the data bytes
            ' below use Write(Byte(), Int32, Int32), which writes raw bytes.
            ComRS232.Encoding = System.Text.Encoding.Default
            ComRS232.DiscardInBuffer()
            ' The count goes high byte first, then low: 700 bytes are sent as 2 and 188. A count
            ' of 65536 or more makes CByte throw OverflowException, and because this is outside
            ' the Try it reaches the caller.
            ComRS232.Write(New Byte() {CByte(ElencoByte.Count \ 256)}, 0, 1)
            ComRS232.Write(New Byte() {CByte(ElencoByte.Count Mod 256)}, 0, 1)
            ' 500 ms pause after the length, before the data starts.
            Thread.Sleep(500)
        End If

        Try
            Azzera = True

            ComRS232.DiscardInBuffer()
            Dim ArrayBytes As Byte()
            ReDim ArrayBytes(0)
            'memorizzo il numero degli elementi
            Array.Resize(ArrayBytes, ElencoByte.Count)
            For a As Integer = 0 To ElencoByte.Count - 1
                ArrayBytes(a) = ElencoByte.Item(a)
            Next
            ' Strictly one byte per round trip. A missing or wrong echo stops the loop, and a
            ' cancel returns True straight away.
            For NumeroByte As Integer = 0 To ElencoByte.Count - 1
                'VERIFICA FLAG ANNULLA
                If FlgAnnulla Then Return True 'Operazione Annullata dall'utente

                ' Progress is updated before each byte is sent, so it shows bytes already
                ' confirmed.
                ValByteTX = NumeroByte
                Dim ValorePreso As String = String.Empty
                ' With the port closed, the byte is neither sent nor checked and the loop moves
                ' on.
                If ComRS232.IsOpen Then
                    ComRS232.Write(ArrayBytes, NumeroByte, 1) 'Passare l'array come byte
                    ValorePreso = AttesaRS232Integer(ElencoByte.Item(NumeroByte), True, TimeOutTx)
                    ' The echo must equal the byte just sent. For example, sending 0x3C needs a
                    ' reply whose first character has code 0x3C.
                    If ValorePreso.Length <= 0 OrElse Not Asc(ValorePreso.Substring(0, 1)) = ElencoByte.Item(NumeroByte) Then
                        'Mancata ricezione della sequenza corretta...
                        Azzera = False
                        Exit For
                    End If
                End If
            Next
            ' Progress is set to the total even when the loop stopped early on a bad echo.
            ValByteTX = ValByteTotali
            If Azzera Then
                Dim ValorePreso As String = AttesaRS232Stringa(ChrW(6), True, 4000)
                ' After all echoes match, the upload counts as good only if the reply within 4000
                ' ms starts with 0xAA.
                If ValorePreso.Length <= 0 OrElse Not Asc(ValorePreso.Substring(0, 1)) = &HAA Then
                    Azzera = False
                End If
            End If

            Send_OK = Azzera
        Catch ex As Exception
            ' Any exception during the upload sets status 313 and returns False.
            LabelStato = ResourcesLang(313)
            Send_OK = False
        End Try

        'Fine trasmissione del file di BootLoader
        Return Send_OK

    End Function
#End Region
End Class
