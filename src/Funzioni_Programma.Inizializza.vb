' Builds the project's in-memory lists of pages and alarms, and fills the encoder, PID,
' weekly-program and log lists with default values. The page and alarm routines choose the text or
' graphic list from the terminal's display kind. They insert a new element at a given position,
' shift the ids of the elements after it, and leave the new index in the shared IdPag or IdAlr.
' The Inizializza routines clear their list and refill it with NumENCO, NumPID, NumWeekProgs or
' NumLogs entries only when the terminal has a PLC. The TrovaValIni functions turn a field and
' channel number into a "DATA" or "SYS" address string joined by Separatore, with a separate
' layout for each board variant.
Option Compare Text

Partial Module Funzioni_Programma
    ''' <summary>
    ''' Inserts a blank page at PosPage, which must lie between 0 and the list's Count. Out of
    ''' range, Insert throws and the Catch shows the message; by then the ids of later pages have
    ''' already been incremented.
    ''' </summary>
    Public Sub AggiungiPagina(PosPage As Integer)
        Try
            If Terminale.Display.ToUpper = "TEXT" Then
                '
                ' Aggiorna l'identificativo delle altre pagine (in successione)
                '
                If PosPage <> PaginaText.Count Then
                    ' Ids are shifted only when the page goes before the end; appending at PosPage
                    ' = Count leaves them alone. Example: with ids 0,1,2 and PosPage 1, the old 1
                    ' and 2 become 2 and 3, and the new page takes 1.
                    For Each Pagina As StrutturaPaginaText In PaginaText
                        If Pagina.IdPagina >= PosPage Then Pagina.IdPagina += 1
                    Next
                End If
                '
                ' Aggiunge Pagina
                '
                PaginaText.Insert(PosPage, New StrutturaPaginaText)
                '
                ' Assegna identificativo alla pagina corrente appena aggiunta
                '
                IdPag = PosPage
                PaginaText(IdPag).IdPagina = IdPag
                PaginaText(IdPag).NomePagina = "Pag"
                '
                ' Inizializza testo e pulsanti
                '
                For Ln As Integer = 0 To Lingue.Count - 1
                    ' Adds one screen per language, keyed by the language index and filled with
                    ' NumCols*NumRows spaces, so a 20x4 display gets 80 spaces.
                    PaginaText(IdPag).Testo.Add(Ln, StrDup(Terminale.NumCols * Terminale.NumRows, " "))
                Next
                ' Clearing first leaves exactly one button per entry of Terminale.Key.
                PaginaText(IdPag).Pulsanti.Clear()
                For Each Pulsante As ParamKey In Terminale.Key
                    PaginaText(IdPag).Pulsanti.Add(New StrutturaPulsante)
                    ' Right after Add, Count-1 is the new button's index, so IdKey numbers the
                    ' buttons 0,1,2… in the order of Terminale.Key.
                    PaginaText(IdPag).Pulsanti(PaginaText(IdPag).Pulsanti.Count - 1).IdKey = PaginaText(IdPag).Pulsanti.Count - 1
                    PaginaText(IdPag).Pulsanti(PaginaText(IdPag).Pulsanti.Count - 1).Nome = Pulsante.Nome
                    ' Both port slots get "INTERNAL" on a PLC terminal; otherwise they get the
                    ' main COM port.
                    PaginaText(IdPag).Pulsanti(PaginaText(IdPag).Pulsanti.Count - 1).PortaCOM(0) = If(Terminale.Plc, "INTERNAL", Terminale.MainCom)
                    PaginaText(IdPag).Pulsanti(PaginaText(IdPag).Pulsanti.Count - 1).PortaCOM(1) = If(Terminale.Plc, "INTERNAL", Terminale.MainCom)
                Next
            Else
                '
                ' Aggiorna l'identificativo delle altre pagine (in successione)
                '
                If PosPage <> PaginaGraph.Count Then
                    ' Same renumbering as for text pages: each graphic page at or after PosPage
                    ' moves up by one.
                    For Each Pagina As StrutturaPaginaGrafica In PaginaGraph
                        If Pagina.IdPagina >= PosPage Then Pagina.IdPagina += 1
                    Next
                End If
                '
                ' Aggiunge Pagina
                '
                PaginaGraph.Insert(PosPage, New StrutturaPaginaGrafica)
                '
                ' Assegna identificativo alla pagina corrente appena aggiunta
                '
                IdPag = PosPage
                PaginaGraph(IdPag).IdPagina = IdPag
                PaginaGraph(IdPag).NomePagina = "Pag"
                '
                ' Inizializza pulsanti
                '
                PaginaGraph(IdPag).Pulsanti.Clear()
                ' Graphic pages get the same button set as text pages but no per-language text.
                For Each Pulsante As ParamKey In Terminale.Key
                    PaginaGraph(IdPag).Pulsanti.Add(New StrutturaPulsante)
                    PaginaGraph(IdPag).Pulsanti(PaginaGraph(IdPag).Pulsanti.Count - 1).IdKey = PaginaGraph(IdPag).Pulsanti.Count - 1
                    PaginaGraph(IdPag).Pulsanti(PaginaGraph(IdPag).Pulsanti.Count - 1).Nome = Pulsante.Nome
                    PaginaGraph(IdPag).Pulsanti(PaginaGraph(IdPag).Pulsanti.Count - 1).PortaCOM(0) = If(Terminale.Plc, "INTERNAL", Terminale.MainCom)
                    PaginaGraph(IdPag).Pulsanti(PaginaGraph(IdPag).Pulsanti.Count - 1).PortaCOM(1) = If(Terminale.Plc, "INTERNAL", Terminale.MainCom)
                Next
            End If
        Catch ex As Exception
            ' The error is reported under title ResourcesLang(112) and is not rethrown, so callers
            ' carry on with whatever state the lists reached.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same insert-and-renumber steps as AggiungiPagina, for alarms, and leaves IdAlr
    ''' on the new alarm.
    ''' </summary>
    Public Sub AggiungiAllarme(PosAlarm As Integer)
        Try
            If Terminale.Display.ToUpper = "TEXT" Then
                '
                ' Aggiorna l'identificativo delle altri allarmi (in successione)
                '
                If PosAlarm <> AllarmeText.Count Then
                    For Each Allarme As StrutturaAllarmeText In AllarmeText
                        If Allarme.IdAllarme >= PosAlarm Then Allarme.IdAllarme += 1
                    Next
                End If
                '
                ' Aggiunge Allarme
                '
                AllarmeText.Insert(PosAlarm, New StrutturaAllarmeText)
                '
                ' Assegna identificativo all'allarme corrente appena aggiunto
                '
                IdAlr = PosAlarm
                AllarmeText(IdAlr).IdAllarme = IdAlr
                AllarmeText(IdAlr).NomeAllarme = "Alr"
                '
                ' Inizializza testo
                '
                For Ln As Integer = 0 To Lingue.Count - 1
                    If Terminale.Microprocessore.Contains("ARM") Then
                        AllarmeText(IdAlr).Testo.Add(Ln, "Alr:***/***" & StrDup(Terminale.NumCols * Terminale.NumRows - 11, " "))
                    Else
                        AllarmeText(IdAlr).Testo.Add(Ln, "***/***" & StrDup(Terminale.NumCols * Terminale.NumRows - 7, " "))
                    End If
                Next
            Else
                '
                ' Aggiorna l'identificativo delle altri allarmi (in successione)
                '
                If PosAlarm <> AllarmeGraph.Count Then
                    For Each Allarme As StrutturaAllarmeGrafico In AllarmeGraph
                        If Allarme.IdAllarme >= PosAlarm Then Allarme.IdAllarme += 1
                    Next
                End If
                '
                ' Aggiunge Allarme
                '
                AllarmeGraph.Insert(PosAlarm, New StrutturaAllarmeGrafico)
                '
                ' Assegna identificativo all'allarme corrente appena aggiunto
                '
                IdAlr = PosAlarm
                ' Graphic alarms get only an id and a name; no text is created for them.
                AllarmeGraph(IdAlr).IdAllarme = IdAlr
                AllarmeGraph(IdAlr).NomeAllarme = "Alr"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub InizializzaCanaliENCO()
        '
        ' Inizializza lista che descrive i canali degli enconders
        '
        Encoders.Clear()
        ' The list is cleared before this test, so a terminal without a PLC ends up with no
        ' encoders.
        If Terminale.Plc = False Then Exit Sub
        For EnKoder As Integer = 0 To NumENCO - 1
            Encoders.Add(New StrutturaEncoders)
            With Encoders(EnKoder)
                .EnaChEnco = False
                .MonoBidi = True
                For Field As Integer = 0 To 1
                    ' Each encoder gets two address fields, 0 and 1, from TrovaValIniDATA_ENCO.
                    .Field(Field) = TrovaValIniDATA_ENCO(Field, EnKoder)
                Next
            End With
        Next
    End Sub

    ''' <summary>
    ''' The checks run in order ARM, CanOpen, Micro36109, Versione_D, then the default, and the
    ''' first match wins. Field 0 or 1 picks a base address, and the channel adds a fixed stride.
    ''' Example: ARM, field 1, channel 3 gives 648+6 = 654, i.e. "DATA" &amp; Separatore &amp;
    ''' "654". On CanOpen the field-0 base is 404 when NumENCO is 2 and 400 otherwise.
    ''' </summary>
    Public Function TrovaValIniDATA_ENCO(Field As Integer, ChENCO As Integer) As String
        Dim NumField As Integer = 0

        If Terminale.Microprocessore.Contains("ARM") Then
            NumField = If(Field = 0, 632, 648) + ChENCO * 2
        ElseIf Terminale.CanOpen Then
            If NumENCO = 2 Then
                NumField = If(Field = 0, 404, 408) + ChENCO * 2
            Else
                NumField = If(Field = 0, 400, 408) + ChENCO * 2
            End If
        ElseIf Terminale.Micro36109 Then
            NumField = If(Field = 0, 130, 136) + ChENCO * 2
        ElseIf Terminale.Versione_D Then
            NumField = If(Field = 0, 180, 188) + ChENCO * 2
        Else
            NumField = If(Field = 0, 994, 992) + ChENCO * 4
        End If
        Return "DATA" & Separatore & NumField.ToString
    End Function

    ''' <summary>
    ''' Field 1 is always the address right after field 0. The channel stride is 2 on Micro36109 and
    ''' Versione_D and 4 elsewhere. Example: CanOpen with NumENCO 2, field 1, channel 1 gives 145+4
    ''' = 149.
    ''' </summary>
    Public Function TrovaValIniSYS_ENCO(Field As Integer, ChENCO As Integer) As String
        Dim NumField As Integer = 0

        If Terminale.Microprocessore.Contains("ARM") Then
            NumField = If(Field = 0, 184, 185) + ChENCO * 4
        ElseIf Terminale.CanOpen Then
            If NumENCO = 2 Then
                NumField = If(Field = 0, 144, 145) + ChENCO * 4
            Else
                NumField = If(Field = 0, 136, 137) + ChENCO * 4
            End If
        ElseIf Terminale.Micro36109 Then
            NumField = If(Field = 0, 56, 57) + ChENCO * 2
        ElseIf Terminale.Versione_D Then
            NumField = If(Field = 0, 48, 49) + ChENCO * 2
        Else
            NumField = If(Field = 0, 40, 41) + ChENCO * 4
        End If
        Return "SYS" & Separatore & NumField.ToString
    End Function

    Public Sub InizializzaCanaliPID()
        '
        ' Inizializza lista che descrive i canali dei pid
        '
        CanaliPID.Clear()
        If Terminale.Plc = False Then Exit Sub
        For PID As Integer = 0 To NumPID - 1
            CanaliPID.Add(New StrutturaCanalePID)
            With CanaliPID(PID)
                .EnaChPid = False
                .RegTemp = False
                .EnaChPid = False
                ' Nine address fields, 0 through 8, are filled for each PID channel.
                For Field As Integer = 0 To 8
                    .Field(Field) = TrovaValIniDATA_PID(Field, PID)
                Next
            End With
        Next
    End Sub

    ''' <summary>
    ''' On CanOpen, Micro36109 and Versione_D, fields 0-7 form a block of eight per channel, while
    ''' field 8 comes from a separate table indexed by channel. Example: Micro36109, channel 2,
    ''' field 3 gives 112+3+16 = 131, and field 8 gives 130. ARM uses blocks of 16 and maps field 7
    ''' to offset 13. The default layout counts down, so channel 0, field 8 gives 1016-16 = 1000.
    ''' </summary>
    Public Function TrovaValIniDATA_PID(Field As Integer, ChPID As Integer) As String
        Dim NumField As Integer = 0

        If Terminale.Microprocessore.Contains("ARM") Then
            If Field = 7 Then
                NumField = 445 + ChPID * 16
            Else
                NumField = 432 + Field + ChPID * 16
            End If
        ElseIf Terminale.CanOpen Then
            If Field = 8 Then
                NumField = 388 + ChPID
            Else
                NumField = 324 + Field + ChPID * 8
            End If
        ElseIf Terminale.Micro36109 Then
            If Field = 8 Then
                NumField = 128 + ChPID
            Else
                NumField = 112 + Field + ChPID * 8
            End If
        ElseIf Terminale.Versione_D Then
            If Field = 8 Then
                NumField = 240 + ChPID
            Else
                NumField = 208 + Field + ChPID * 8
            End If
        Else
            NumField = 1016 + ChPID - Field * 2
        End If
        Return "DATA" & Separatore & NumField.ToString
    End Function

    ''' <summary>
    ''' Each channel takes a block of eight consecutive SYS addresses from a base set by the
    ''' variant. On ARM, field 2 alone is moved up one, so channel 1, field 2 gives 120+8+2+1 = 131.
    ''' </summary>
    Public Function TrovaValIniSYS_PID(Field As Integer, ChPID As Integer) As String
        Dim NumField As Integer = 0

        If Terminale.Microprocessore.Contains("ARM") Then
            NumField = 120 + ChPID * 8 + Field
            If Field = 2 Then NumField += 1
        ElseIf Terminale.CanOpen Then
            NumField = 72 + ChPID * 8 + Field
        ElseIf Terminale.Micro36109 Then
            NumField = 40 + ChPID * 8 + Field
        ElseIf Terminale.Versione_D Then
            NumField = 64 + ChPID * 8 + Field
        Else
            NumField = 24 + ChPID * 8 + Field
        End If
        Return "SYS" & Separatore & NumField.ToString
    End Function

    Public Sub InizializzaProgrammiSettimanali()
        '
        ' Inizializza lista che descrive i programmi settimanali
        '
        WeekProgs.Clear()
        If Terminale.Plc = False Then Exit Sub
        For ProgSett As Integer = 0 To NumWeekProgs - 1
            WeekProgs.Add(New StrutturaWeekProg)
            With WeekProgs(ProgSett)
                .EnaWeekProg = False
                ' Each program starts disabled, running from 00:00 to 00:00, with Dow set to seven
                ' '0' characters.
                .OraIniziale = "00:00"
                .OraFinale = "00:00"
                .Dow = "0000000"
            End With
        Next
    End Sub

    Public Sub InizializzaLog()
        '
        ' Inizializza lista che descrive i vari log
        '
        Logs.Clear()
        If Terminale.Plc = False Then Exit Sub
        For Ix As Integer = 0 To NumLogs - 1
            Logs.Add(New StrutturaLog)
            With Logs(Ix)
                .Log_Start = "0"
                .Log_Stop = "0"
                .Log_Time = "0"
                .Log_Dim = "0"
                .Log_In_Flash = False
                ' Resizing to zero leaves Log_Titles as an empty array, with Length 0, rather than
                ' Nothing.
                Array.Resize(.Log_Titles, 0)
            End With
        Next
    End Sub

End Module
