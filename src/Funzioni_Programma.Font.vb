' Keeps font, key and view state for the editor in step. It translates between font names and
' numeric codes by reading the name=code lines of Font.cfg, and checks whether a font at a given
' size is still used by objects on graphic pages or alarm pages. While checking, it resizes
' objects whose size starts with "D" to "32". It also picks the first free key name or key code
' for touch keys, switches the main window between the pages, alarms, PLC and function-block
' views, and rebuilds the status strip. All of these work on shared module state such as
' WorkDirectory, Terminale, PaginaGraph, AllarmeGraph, SelectView, SaveSelezione and the zoom
' indexes, and on the MDIMain form. Option Compare Text makes every "=" string comparison here
' ignore case.
Option Compare Text

Imports System.IO
Imports ComponentFactory.Krypton.Toolkit

Partial Module Funzioni_Programma

    'DA QUI IN POI TUTTE LE FUNZIONI  '

    Public Function FontFromCodeToName(ByVal TmpIdFont As Integer) As String
        ' Looks up the font name for a numeric code by scanning Font.cfg one line at a time. The
        ' code part after "=" is compared as text with TmpIdFont.ToString, so the line "Arial=3"
        ' with TmpIdFont 3 gives "Arial", while "Arial=03" or a code with trailing spaces does not
        ' match.
        Dim NameFont As String = String.Empty
        Dim SRFont As StreamReader = Nothing
        Dim Testo As String = String.Empty
        Dim NameFileFont As String

        NameFileFont = WorkDirectory & "\Resources\Font\Font.cfg"

        ' The reader is opened before the Try, so a missing or unreadable file raises to the
        ' caller rather than showing the message box. Only errors while reading are caught.
        SRFont = New StreamReader(NameFileFont, System.Text.Encoding.UTF8)
        Try
            Do While SRFont.EndOfStream = False
                Testo = SRFont.ReadLine()
                ' Lines with no "=" are skipped, so blank lines and free text in the file are
                ' ignored.
                If Testo.ToUpper.Contains("=") Then

                    ' The split is at the first "=", so a font name cannot contain "=" but
                    ' everything after it counts as the code.
                    Dim PSep As Integer = Testo.IndexOf("=")
                    Dim NumFont As String = Testo.Substring(PSep + 1)

                    If NumFont = TmpIdFont.ToString Then
                        NameFont = Testo.Substring(0, PSep)
                        Exit Do
                    End If

                End If
            Loop

        Catch ex As Exception
            ' A read error is reported but not rethrown. The scan stops, and an empty name then
            ' falls to the "Standard" default below.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SRFont IsNot Nothing Then
                SRFont.Close()
            End If
        End Try

        ' No match, or a matching line with an empty name part such as "=3", gives "Standard".
        If NameFont = String.Empty Then NameFont = "Standard"

        Return NameFont

    End Function

    ''' <summary>
    ''' Reverse lookup from font name to code, using the same file format. Under Option Compare Text
    ''' the name comparison ignores case, so "arial" matches "Arial=3" and returns 3. When no line
    ''' matches, the result is 0.
    ''' </summary>
    Public Function FontFromNameToCode(ByVal TmpNameFont As String) As Integer
        Dim CodeFont As Integer = 0
        Dim SRFont As StreamReader = Nothing
        Dim Testo As String = String.Empty
        Dim NameFileFont As String

        NameFileFont = WorkDirectory & "\Resources\Font\Font.cfg"

        SRFont = New StreamReader(NameFileFont, System.Text.Encoding.UTF8)
        Try
            Do While SRFont.EndOfStream = False
                Testo = SRFont.ReadLine()
                If Testo.ToUpper.Contains("=") Then

                    Dim PSep As Integer = Testo.IndexOf("=")
                    Dim NumFont As String = Testo.Substring(PSep + 1)

                    If Testo.Substring(0, PSep) = TmpNameFont Then
                        ' Text after "=" that is not numeric makes CInt throw. The Catch then
                        ' shows the message, and CodeFont stays 0.
                        CodeFont = CInt(NumFont)
                        Exit Do
                    End If

                End If
            Loop

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SRFont IsNot Nothing Then
                SRFont.Close()
            End If
        End Try

        Return CodeFont

    End Function

    ''' <summary>
    ''' Returns True when font IdFont at size index NumDimChar is referenced by any object, so that,
    ''' as noted below, the caller keeps the font. Indexes map 0→"16", 1→"24", 2→"32" and 3→"48";
    ''' any other value, such as 7 or -1, means "64". Only a GRAPHIC display is searched, so every
    ''' other display returns False.
    ''' </summary>
    Public Function ControllaUsoFont(ByVal IdFont As Integer, ByVal NumDimChar As Integer) As Boolean
        Dim DimChar As String

        Select Case NumDimChar
            Case 0
                DimChar = "16"
            Case 1
                DimChar = "24"
            Case 2
                DimChar = "32"
            Case 3
                DimChar = "48"
            Case Else
                DimChar = "64"
        End Select

        'Se il font cancellato è usato restituisce VERO e ovviamente non lo cancella
        'Ricerca nel display

        If Terminale.Display.ToUpper = "GRAPHIC" Then

            ' Graphic pages are searched first. On the first match the page index is stored in
            ' PageErrFont before returning.
            For Pagine = 0 To PaginaGraph.Count - 1

                For Oggetti = 0 To PaginaGraph(Pagine).Oggetto.Count - 1
                    ' Type 2 objects take font and size from their first text entry and
                    ' DimCarattere, type 11 from FontText and Grandezza, and types 20 and 22 from
                    ' FontText and DimCarattere. Before the match test, each visited object with a
                    ' non-zero font and a size starting with "D" is set to "32". Objects after the
                    ' first match are not visited.
                    Dim TmpObj As StrutturaOggetto = PaginaGraph(Pagine).Oggetto(Oggetti)

                    'Se in Terminale.Display esiste qualche campo che usa un font Qualsiasi diverso da quello già formattato
                    'li porto tutti allo stesso Font più esteso !!!
                    If (TmpObj.Tipo = 2 AndAlso TmpObj.Testo(0).FontText > 0 AndAlso TmpObj.DimCarattere.StartsWith("D")) _
                        OrElse (TmpObj.Tipo = 20 AndAlso TmpObj.FontText > 0 AndAlso TmpObj.DimCarattere.StartsWith("D")) _
                        OrElse (TmpObj.Tipo = 22 AndAlso TmpObj.FontText > 0 AndAlso TmpObj.DimCarattere.StartsWith("D")) Then
                        TmpObj.DimCarattere = "32"
                    End If

                    If (TmpObj.Tipo = 11 AndAlso TmpObj.FontText > 0 AndAlso TmpObj.Grandezza.StartsWith("D")) Then
                        TmpObj.Grandezza = "32"
                    End If

                    ' AndAlso binds tighter than OrElse, so the unbracketed first clause groups
                    ' like the others. For example, with IdFont 4 and NumDimChar 2, a type 2
                    ' object whose first text has FontText 4 and size "D…" is first set to "32"
                    ' above and then matches here.
                    If TmpObj.Tipo = 2 AndAlso TmpObj.Testo(0).FontText = IdFont AndAlso TmpObj.DimCarattere = DimChar _
                        OrElse (TmpObj.Tipo = 11 AndAlso TmpObj.FontText = IdFont AndAlso TmpObj.Grandezza = DimChar) _
                        OrElse (TmpObj.Tipo = 20 AndAlso TmpObj.FontText = IdFont AndAlso TmpObj.DimCarattere = DimChar) _
                        OrElse (TmpObj.Tipo = 22 AndAlso TmpObj.FontText = IdFont AndAlso TmpObj.DimCarattere = DimChar) Then
                        PageErrFont = Pagine
                        Return True
                    End If

                    ' Touch keys (type 17) hold nested texts. Every text of every TextTouch of
                    ' every key gets the same normalisation and match test, with the size read
                    ' from the TextTouch and the font from each text entry.
                    If TmpObj.Tipo = 17 Then
                        For NumKey = 0 To TmpObj.KeyTouch.Count - 1
                            For NumText = 0 To TmpObj.KeyTouch(NumKey).TextTouch.Count - 1
                                For NT = 0 To TmpObj.KeyTouch(NumKey).TextTouch(NumText).Testo.Count - 1
                                    If TmpObj.KeyTouch(NumKey).TextTouch(NumText).Testo(NT).FontText > 0 AndAlso TmpObj.KeyTouch(NumKey).TextTouch(NumText).DimCarattere.StartsWith("D") Then
                                        TmpObj.KeyTouch(NumKey).TextTouch(NumText).DimCarattere = "32"
                                    End If

                                    If TmpObj.KeyTouch(NumKey).TextTouch(NumText).Testo(NT).FontText = IdFont AndAlso
                                        TmpObj.KeyTouch(NumKey).TextTouch(NumText).DimCarattere = DimChar Then
                                        PageErrFont = Pagine
                                        Return True
                                    End If
                                Next

                            Next
                        Next
                    End If

                Next

            Next

            ' Alarm pages check only type 2 objects and do no "D" normalisation. A match here
            ' returns True without setting PageErrFont, which keeps whatever value it had.
            For Allarmi = 0 To AllarmeGraph.Count - 1

                For Oggetti = 0 To AllarmeGraph(Allarmi).Oggetto.Count - 1
                    Dim TmpObj As StrutturaOggetto = AllarmeGraph(Allarmi).Oggetto(Oggetti)

                    If TmpObj.Tipo = 2 AndAlso TmpObj.Testo(0).FontText = IdFont AndAlso TmpObj.DimCarattere = DimChar Then
                        Return True
                    End If

                Next

            Next

        End If

        Return False

    End Function

    ''' <summary>
    ''' Builds the first free name "KEY" &amp; Separatore &amp; a two-digit number among type 17
    ''' objects on page PagKey. It compares only the Nome of each object's first key and skips
    ''' object ObjKey, the one being named. After a clash KEY is raised and the whole page is
    ''' scanned again, and a pass with no clash ends the loop. Example: other keys named
    ''' KEY&lt;sep&gt;01 and KEY&lt;sep&gt;02 give KEY&lt;sep&gt;03. PadLeft only pads, so 100
    ''' yields "100".
    ''' </summary>
    Public Function CercaPrimoKEY_Disponibile(ByVal PagKey As Integer, ByVal ObjKey As Integer) As String
        Dim KEY As Integer = 1
        Dim TrovatoEsistente As Boolean = False

        Do
            TrovatoEsistente = False

            For Ogg = 0 To PaginaGraph(PagKey).Oggetto.Count - 1

                If PaginaGraph(PagKey).Oggetto(Ogg).Tipo = 17 Then

                    If ObjKey <> Ogg AndAlso PaginaGraph(PagKey).Oggetto(Ogg).KeyTouch(0).Nome = "KEY" & Separatore & KEY.ToString.PadLeft(2, "0"c) Then
                        TrovatoEsistente = True
                        KEY += 1
                        Exit For
                    End If

                End If

            Next

        Loop Until TrovatoEsistente = False

        Return "KEY" & Separatore & KEY.ToString.PadLeft(2, "0"c)

    End Function

    ''' <summary>
    ''' Finds the lowest numeric Code from 1 upward not used by any type 17 object on any page,
    ''' excluding the object at (PagKey, ObjKey). Exit For leaves only the object loop, so later
    ''' pages are still checked with the raised KEY. Any clash forces a further full pass. Example:
    ''' code 1 on page 0 and code 2 on page 1 raise KEY to 3 in the first pass, the second pass
    ''' finds no clash, and 3 is returned.
    ''' </summary>
    Public Function CercaPrimoKEYCODE_Disponibile(ByVal PagKey As Integer, ByVal ObjKey As Integer) As Integer
        Dim KEY As Integer = 1
        Dim TrovatoEsistente As Boolean = False

        Do
            TrovatoEsistente = False

            For Pag = 0 To PaginaGraph.Count - 1

                For Ogg = 0 To PaginaGraph(Pag).Oggetto.Count - 1

                    If PaginaGraph(Pag).Oggetto(Ogg).Tipo = 17 Then

                        If (PagKey = Pag AndAlso ObjKey = Ogg) OrElse PaginaGraph(Pag).Oggetto(Ogg).Code <> KEY Then
                            Continue For
                        ElseIf PaginaGraph(Pag).Oggetto(Ogg).Code = KEY Then
                            TrovatoEsistente = True
                            KEY += 1
                            Exit For
                        End If
                    End If

                Next

            Next

        Loop Until TrovatoEsistente = False

        Return KEY

    End Function

    ''' <summary>
    ''' Switches the main window's view. IdChiamante 0 means pages, 1 alarms, 2 PLC, and any other
    ''' value function blocks. The zoom list is rebuilt and the display redrawn only when the view
    ''' differs from SaveSelezione; otherwise the display is just refreshed.
    ''' </summary>
    Public Sub PagineAllarmiPLC(ByVal IdChiamante As Integer)
        Dim TmpZoom As Integer

        If IdChiamante <> 2 Then
            ' The function-block form is closed for every target except the PLC view, and before
            ' the WorkDirectory check, so it happens even when no project is loaded.
            Dim TmpForm As Form = frmFunctionBlock
            TmpForm.Close()
        End If

        If WorkDirectory Is Nothing Then Exit Sub

        With MDIMain
            If SelectView = 2 Or SelectView = 3 Then
                ' SelectView still holds the view being left, so the current zoom index is saved
                ' for that view. PLC and function blocks (2, 3) share ZoomPlc, while pages and
                ' alarms share ZoomPagine.
                ZoomPlc = .tscZoom.SelectedIndex
            Else
                ZoomPagine = .tscZoom.SelectedIndex
            End If

            .PanelSelect.BringToFront()

            If Terminale.Plc = True AndAlso Terminale.Programmazione = False Then

                ' When leaving the PLC instruction-list view, its text is copied into the small
                ' instruction box.
                If SelectView = 2 And IdChiamante <> 2 Then
                    .rtbListaIstruzioniSmall.Text = .rtbListaIstruzioni.Text
                End If

            End If

            ' From here SelectView holds the new view. SelVarInPage is cleared for every view
            ' except pages, and FlgFirstViewNet is raised for pages and alarms.
            SelectView = IdChiamante

            If SelectView <> 0 Then SelVarInPage = -1
            If SelectView = 0 OrElse SelectView = 1 Then FlgFirstViewNet = True

            Select Case IdChiamante
                Case 0
                    ' The debugger button handler is called directly with a new Object and
                    ' EventArgs whenever the function-block toggle is on.
                    If .btnSpecFunBlock.Checked = ButtonCheckState.Checked Then
                        .btnSpecDebugger_Click(New Object, New EventArgs)
                    End If

                    If Terminale.Display.ToUpper = "GRAPHIC" Then
                        .ToolTipHelp.SetToolTip(.picHelpPagine, ResourcesLang(960))
                    Else
                        .ToolTipHelp.SetToolTip(.picHelpPagine, ResourcesLang(516))
                    End If

                    .btnSpecPagine.Checked = ButtonCheckState.Checked
                    .btnSpecAllarmi.Checked = ButtonCheckState.Unchecked
                    .btnSpecPLC.Checked = ButtonCheckState.Unchecked
                    .btnSpecFunBlock.Checked = ButtonCheckState.Unchecked
                    .SplitContainerDisplay.BringToFront()


                Case 1

                    If .btnSpecFunBlock.Checked = ButtonCheckState.Checked Then
                        .btnSpecDebugger_Click(New Object, New EventArgs)
                    End If

                    .ToolTipHelp.SetToolTip(.picHelpPagine, ResourcesLang(517))
                    .btnSpecPagine.Checked = ButtonCheckState.Unchecked
                    .btnSpecAllarmi.Checked = ButtonCheckState.Checked
                    .btnSpecPLC.Checked = ButtonCheckState.Unchecked
                    .btnSpecFunBlock.Checked = ButtonCheckState.Unchecked
                    .SplitContainerDisplay.BringToFront()

                Case 2

                    ' The PLC view also calls the debugger handler when the special-characters or
                    ' tools toggle is on.
                    If .btnSpecFunBlock.Checked = ButtonCheckState.Checked Or
                        .btnSpecCaratteriSpeciali.Checked = ButtonCheckState.Checked Or
                        .btnSpecStrumenti.Checked = ButtonCheckState.Checked Then
                        .btnSpecDebugger_Click(New Object, New EventArgs)
                    End If

                    .btnSpecPagine.Checked = ButtonCheckState.Unchecked
                    .btnSpecAllarmi.Checked = ButtonCheckState.Unchecked
                    .btnSpecPLC.Checked = ButtonCheckState.Checked
                    .btnSpecFunBlock.Checked = ButtonCheckState.Unchecked
                    ' In programming mode the ladder panel is shown; otherwise the
                    ' instruction-list panel and its help tooltip are shown.
                    If Terminale.Programmazione = True Then
                        .SplitContainerLadder.BringToFront()
                    Else
                        .ToolTipHelp.SetToolTip(.picHelpPLC, ResourcesLang(518))
                        .SplitContainerListaIstruzioni.BringToFront()
                    End If
                    .AggiornaElencoVariabiliPagina(-1)

                    If Terminale.Programmazione = True Then .dgvNetwork.Focus()

                Case Else
                    ' Function-block view: runs the FB variables handler, checks only the
                    ' function-block toggle and focuses the network grid.
                    .btnSpecVarFB_Click(New Object, New EventArgs)
                    .btnSpecPagine.Checked = ButtonCheckState.Unchecked
                    .btnSpecAllarmi.Checked = ButtonCheckState.Unchecked
                    .btnSpecPLC.Checked = ButtonCheckState.Unchecked
                    .btnSpecFunBlock.Checked = ButtonCheckState.Checked
                    .SplitContainerLadder.BringToFront()
                    .AggiornaElencoVariabiliPagina(-1)
                    .dgvNetwork.Focus()
            End Select

            ' The zoom list depends on the view family. PLC and function blocks get 100–250 % in
            ' steps of 10 (16 entries), and the others get 50–400 % in steps of 50 (8 entries).
            ' FlgOnLoad is raised while the list is rebuilt and lowered afterwards.
            If SaveSelezione <> IdChiamante Then
                FlgOnLoad = True
                .tscZoom.Items.Clear()
                If SelectView = 2 Or SelectView = 3 Then

                    For Tmp = 100 To 250 Step 10
                        .tscZoom.Items.Add(CStr(Tmp) & " %")
                    Next

                Else

                    For Tmp = 50 To 400 Step 50
                        .tscZoom.Items.Add(CStr(Tmp) & " %")
                    Next

                End If

                ' The saved index for the new family is restored. Each family stores indexes taken
                ' from its own list, and a negative value falls back to the first entry.
                TmpZoom = If(SelectView = 2 Or SelectView = 3, ZoomPlc, ZoomPagine)
                .tscZoom.SelectedIndex = If(TmpZoom >= 0, TmpZoom, 0)
                FlgOnLoad = False

                ' Entering a ladder view in programming mode empties the network cut/copy/paste
                ' components.
                If Terminale.Programmazione = True AndAlso (SelectView = 2 Or SelectView = 3) Then
                    TagliaCopiaIncollaNetwork.Componenti.Clear()
                End If

                CambiaVisualizzazioneDisplay()
                SaveSelezione = IdChiamante
            Else
                AggiornaDisplay()
            End If

            VisualizzazioneAllineamentiGrafici()
        End With

    End Sub

    ''' <summary>
    ''' Image.FromFile keeps the file locked until the image is disposed, so the loaded image is
    ''' copied into a new Bitmap and the loaded one is released at End Using. The previous image is
    ''' disposed only after the new one is assigned.
    ''' </summary>
    Private Sub ImpostaImmagineStatus(ByVal Voce As ToolStripItem, ByVal NomeFile As String)
        Dim Vecchia As System.Drawing.Image = Voce.Image
        Using TmpImg As System.Drawing.Image = System.Drawing.Image.FromFile(NomeFile)
            Voce.Image = New System.Drawing.Bitmap(TmpImg)
        End Using
        If Vecchia IsNot Nothing Then Vecchia.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds the status strip texts and icons from My.Settings and Terminale: connection,
    ''' keyboard, icon set, theme and modem items. Any exception is shown with the caption "Error",
    ''' and AggiornaRisorseAttive is then skipped.
    ''' </summary>
    Public Sub AggiornaStatusStripMain()
        Dim ConnessioneAttiva As Boolean
        Dim SpeedComunicazione() As String

        Try

            With MDIMain
                'Costruisco StatusStrip =========================================================

                'Gestione SerRemota
                If My.Settings.SerRem = False Then
                    ImpostaImmagineStatus(.tssSelCOM, WorkDirectory & "\Resources\Icone_16\PortaCOM.png")
                    ' PortaComPC is zero-based, so 0 is shown as "COM 1".
                    .tssSelCOM.Text = ResourcesLang(75) & " : " & "COM " & CStr(My.Settings.PortaComPC + 1)
                    ' BaudRateOnLine indexes this table, so 0 shows 9600 and 3 shows 115200. A
                    ' value above 5 throws and lands in the Catch.
                    SpeedComunicazione = {"9600", "19200", "38400", "115200", "230400", "460800"}
                    ImpostaImmagineStatus(.tssBaudRateOnline, WorkDirectory & "\Resources\Icone_16\PortaCOM.png")
                    .tssBaudRateOnline.Text = ResourcesLang(90) & " : " & SpeedComunicazione(My.Settings.BaudRateOnLine)
                Else
                    ImpostaImmagineStatus(.tssSelCOM, WorkDirectory & "\Resources\Icone_16\Remote.png")
                    ' Remote mode shows the address formed from the four IP_Addr octets, and also
                    ' stores it in ServerAddress. Without a Terminale, placeholder text is shown
                    ' instead.
                    If Terminale IsNot Nothing Then ServerAddress = Terminale.IP_Addr(0) & "." & Terminale.IP_Addr(1) & "." & Terminale.IP_Addr(2) & "." & Terminale.IP_Addr(3) Else ServerAddress = "xxx.xxx.xxx.xxx"
                    .tssSelCOM.Text = ResourcesLang(991) & " : " & ServerAddress
                    ImpostaImmagineStatus(.tssBaudRateOnline, WorkDirectory & "\Resources\Icone_16\Remote.png")
                    If Terminale IsNot Nothing Then .tssBaudRateOnline.Text = ResourcesLang(992) & " : " & Terminale.IP_Port Else .tssBaudRateOnline.Text = ResourcesLang(992) & " : xx"
                End If

                .tssTastiera.Text = ResourcesLang(77) & " : " & If(My.Settings.Tastiera = 0, ResourcesLang(80), ResourcesLang(81))
                .tssIcone.Text = ResourcesLang(86) & " : " & If(My.Settings.Icone = 0, ResourcesLang(87), ResourcesLang(88))

                ' Theme indexes 0–6 each pick their own text entry, and any other value uses entry
                ' 662.
                Select Case My.Settings.Tema
                    Case 0
                        .tssTema.Text = ResourcesLang(580) & " : " & ResourcesLang(657)
                    Case 1
                        .tssTema.Text = ResourcesLang(580) & " : " & ResourcesLang(582)
                    Case 2
                        .tssTema.Text = ResourcesLang(580) & " : " & ResourcesLang(581)
                    Case 3
                        .tssTema.Text = ResourcesLang(580) & " : " & ResourcesLang(658)
                    Case 4
                        .tssTema.Text = ResourcesLang(580) & " : " & ResourcesLang(659)
                    Case 5
                        .tssTema.Text = ResourcesLang(580) & " : " & ResourcesLang(660)
                    Case 6
                        .tssTema.Text = ResourcesLang(580) & " : " & ResourcesLang(661)
                    Case Else
                        .tssTema.Text = ResourcesLang(580) & " : " & ResourcesLang(662)
                End Select


                ' All modem and display items below need a Terminale. Without one they keep their
                ' previous state.
                If Terminale IsNot Nothing Then
                    .tssTastiera.Visible = If(Terminale.Display.ToUpper = "NONE", False, True)
                    .tssSeparator4.Visible = If(Terminale.Display.ToUpper = "NONE", False, True)

                    ' There are three cases. With no PLC, or "NO MODEM" without Telit, the GPRS
                    ' debugger is hidden and both connection flags are cleared. With "NO MODEM"
                    ' and Telit, the debugger item is shown and the connection counts only while
                    ' it is checked. Any other modem name makes the connection active, and its
                    ' name appears in the texts.
                    If Terminale.Plc = False OrElse (Terminale.Modem.ToUpper.Contains("NO MODEM") = True AndAlso Terminale.Ena_Modem_Telit = False) Then
                        .tsmDebugGPRS.Checked = False
                        .tsmDebugGPRS.Enabled = False
                        .tsmDebugGPRS.Visible = False
                        ConnessioneAttiva = False
                        FlgModemConnesso = False
                        .tsmGestioneModem.Visible = False
                    Else
                        If Terminale.Modem.ToUpper.Contains("NO MODEM") Then
                            ' The checked state is read back from the item's own text, compared
                            ' ignoring case under Option Compare Text. While unchecked,
                            ' FlgModemConnesso is also cleared.
                            .tsmDebugGPRS.Checked = If(MDIMain.tsmDebugGPRS.Text = "Debugger Modem GPRS = ON", True, False)
                            .tsmDebugGPRS.Enabled = True
                            .tsmDebugGPRS.Visible = True
                            If .tsmDebugGPRS.Checked = False Then
                                ConnessioneAttiva = False
                                FlgModemConnesso = False
                            Else
                                ConnessioneAttiva = True
                                ' FlgModemConnesso chooses between text entries 491/492 and
                                ' 487/488 and between icons 11 and 12.
                                .tsmModem.Text = ResourcesLang(If(FlgModemConnesso = True, 491, 492)) & " : " & "Modem GPRS"
                                .tssModem.Text = "Modem GPRS : " & ResourcesLang(If(FlgModemConnesso = True, 487, 488))
                                .tsmModem.Image = .ImageListIcone16x16.Images(If(FlgModemConnesso = True, 11, 12))
                                .tssModem.Image = .ImageListIcone16x16.Images(If(FlgModemConnesso = True, 11, 12))
                            End If
                        Else
                            ConnessioneAttiva = True
                            .tsmDebugGPRS.Checked = False
                            .tsmDebugGPRS.Enabled = False
                            .tsmDebugGPRS.Visible = False
                            .tsmModem.Text = ResourcesLang(If(FlgModemConnesso = True, 491, 492)) & " : " & Terminale.Modem
                            .tssModem.Text = Terminale.Modem & " : " & ResourcesLang(If(FlgModemConnesso = True, 487, 488))
                            .tsmModem.Image = .ImageListIcone16x16.Images(If(FlgModemConnesso = True, 11, 12))
                            .tssModem.Image = .ImageListIcone16x16.Images(If(FlgModemConnesso = True, 11, 12))
                        End If
                        .tsmGestioneModem.Visible = True
                    End If

                    ' ConnessioneAttiva sets the enabled and visible state of the modem menu item,
                    ' toolbar button, separators and status label together, while their checked
                    ' state mirrors FlgModemConnesso.
                    .ToolStripSeparator58.Visible = False
                    .tsmModem.Checked = FlgModemConnesso
                    .tsmModem.Enabled = ConnessioneAttiva
                    .tsmModem.Visible = ConnessioneAttiva

                    .tsbModem.Checked = FlgModemConnesso
                    .tsbModem.Enabled = ConnessioneAttiva
                    .tsbModem.Visible = ConnessioneAttiva
                    .ToolStripSeparator29.Visible = ConnessioneAttiva
                    .tssSeparator7.Visible = ConnessioneAttiva
                    .tssModem.Visible = ConnessioneAttiva

                    ' The modem script, configuration and documentation items, with their
                    ' separators, follow Ena_Modem_Telit alone.
                    .tsmModemScript.Enabled = Terminale.Ena_Modem_Telit
                    .tsmModemScript.Visible = Terminale.Ena_Modem_Telit
                    .tsmConfigModem.Enabled = Terminale.Ena_Modem_Telit
                    .tsmConfigModem.Visible = Terminale.Ena_Modem_Telit
                    .ToolStripSeparator65.Visible = Terminale.Ena_Modem_Telit
                    .ToolStripSeparator75.Visible = Terminale.Ena_Modem_Telit
                    .tsmDocModem.Enabled = Terminale.Ena_Modem_Telit
                    .tsmDocModem.Visible = Terminale.Ena_Modem_Telit

                End If

            End With

            ' Runs only after the whole strip has been built without an exception.
            AggiornaRisorseAttive()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Module
