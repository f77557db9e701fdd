' Builds the compiled alarm records and assigns hexadecimal offsets (ORG) to pages, alarms, images
' and variables, so that the pointer tables in ArrayListS20 and in the page records can be filled.
' Text alarms are encoded as hex byte strings, one block per language, while graphic alarms copy
' their objects and get their sizes from TrovaDimensioneAllarmeGrafico. Offsets are chained: a
' record starts at the previous record's ORG plus its Dimensione, so sizes must be known before
' the Resolve routines run. Every long loop checks FlgAnnulla and throws ApplicationException to
' abort a compile the user cancelled.
Option Compare Text

Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Math

Partial Public Class frmCompila
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Gestione Pagine"

#Region "Gestione Generale e testo Allarmi"

    'Gestione dei testi allarmi
    Sub s20Allarmi()

        AllarmeS20 = New List(Of StrutturaAllarmeS20)
        AllarmeS20.Clear()

        Dim ORG As Integer
        Dim x As Integer
        Dim tmpStringa As String

        For i = 0 To NumAlr - 1

            LabelInfo = ResourcesLang(16) & " : " & i.ToString
            If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316)) 'Interrotto dall'utente!..

            AllarmeS20.Add(New StrutturaAllarmeS20)
            ' Each alarm starts where the previous one ends; e.g. previous ORG "00001A" (26) with
            ' Dimensione 10 gives 36, stored as "000024". The first text alarm starts at 0, and
            ' ResolvePtrArrayList later moves the whole chain to its final place.
            If i > 0 Then
                ORG = Convert.ToInt32(AllarmeS20(i - 1).ORG, 16) + AllarmeS20(i - 1).Dimensione
            Else
                ORG = 0
            End If

            AllarmeS20(i).ORG = Convert.ToString(ORG, 16).PadLeft(6, "0"c).ToUpper

            ' The texts of all languages are concatenated into one hex string, two hex digits per
            ' character; e.g. "AB" becomes "4142".
            tmpStringa = String.Empty
            For x = 0 To Variabili_Costanti.Lingue.Count - 1
                For s As Integer = 0 To Variabili_Costanti.AllarmeText(i).Testo(x).Length - 1
                    ' For a PLC terminal each character goes through CorrezioneCaratteri before
                    ' its code is taken.
                    If Variabili_Costanti.Terminale.Plc Then
                        TmpByte = Asc(CorrezioneCaratteri(Variabili_Costanti.AllarmeText(i).Testo(x).Substring(s, 1)))
                    Else
                        TmpByte = Asc(Variabili_Costanti.AllarmeText(i).Testo(x).Substring(s, 1))
                    End If

                    ' The fourth character of each language text is stored as 42 when its code is
                    ' 47.
                    If (s = 3 AndAlso TmpByte = 47) Then TmpByte = 42
                    tmpStringa &= Convert.ToString(TmpByte, 16).PadLeft(2, "0"c).ToUpper
                Next
            Next
            AllarmeS20(i).Testo = tmpStringa
            ' Two hex digits per byte, so half the string length is the byte size used to chain
            ' the next alarm's ORG.
            AllarmeS20(i).Dimensione = tmpStringa.Length \ 2

        Next

    End Sub

    ''' <summary>
    ''' Builds the graphic alarm records, chaining their offsets right after the ArrayListS20 block
    ''' and sizing each through TrovaDimensioneAllarmeGrafico.
    ''' </summary>
    Sub s20AllarmiGraph()

        AllarmeS20 = New List(Of StrutturaAllarmeS20)
        AllarmeS20.Clear()

        Dim ORG As Integer

        For i = 0 To NumAlr - 1

            LabelInfo = ResourcesLang(16) & " : " & i.ToString
            If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316)) 'Interrotto dall'utente!..

            AllarmeS20.Add(New StrutturaAllarmeS20)
            With AllarmeS20(i)
                If i > 0 Then
                    ORG = Convert.ToInt32(AllarmeS20(i - 1).ORG, 16) + AllarmeS20(i - 1).Dimensione
                Else
                    ' The first graphic alarm follows the end of the ArrayListS20 block, so that
                    ' block's ORG and Dimensione must already be set.
                    ORG = Convert.ToInt32(ArrayListS20.ORG, 16) + ArrayListS20.Dimensione
                End If
                AllarmeS20(i).ORG = Convert.ToString(ORG, 16).PadLeft(6, "0"c).ToUpper
            End With
            For x = 0 To Variabili_Costanti.AllarmeGraph(i).Oggetto.Count - 1
                AllarmeS20(i).Oggetto.Add(New StrutturaOggetto)
                AllarmeS20(i).Oggetto(x) = Variabili_Costanti.AllarmeGraph(i).Oggetto(x)
            Next
            ' PtrTextGraph is sized to one entry per language before the size routine is called
            ' for this alarm.
            Array.Resize(AllarmeS20(i).PtrTextGraph, Variabili_Costanti.Lingue.Count)
            TrovaDimensioneAllarmeGrafico(i)

        Next

    End Sub

#End Region

#Region "Gestione Finale"

    ''' <summary>
    ''' Writes the page pointers, then places the text alarms after the last page, the variables,
    ''' the string table and the bit-string table.
    ''' </summary>
    Sub ResolvePtrArrayList()

        '*****************************************************************************************************
        For i = 0 To PaginaS20.Count - 1
            'Puntatore inizio pagina
            ArrayListS20.PtrPage(i) = PaginaS20(i).ORG.PadLeft(8, "0"c)
        Next

        If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316)) 'Interrotto dall'utente!..

        Dim TmpDimVariabiliGraf As Integer
        Dim TmpDimStringa As Integer = 0
        Dim TmpDimBitString As Integer = 0

        TmpDimVariabiliGraf = 0
        For c = 0 To nVars - 1
            ' Each variable's size is recomputed first, so Dimensione is current when it is
            ' summed.
            TrovaDimensioneVariabile(c, 0)
            TmpDimVariabiliGraf += VarS20(c).Dimensione
        Next
        For c = 0 To nVars - 1
            ' Only the first nVars string entries are counted, each at half its hex length in
            ' bytes.
            If ArrayStrS20.Count > c Then TmpDimStringa += CInt(ArrayStrS20(c).Testo.Length / 2)
        Next
        For c = 0 To nVars - 1
            If ArrayBitStrS20.Count > c Then TmpDimBitString += CInt(ArrayBitStrS20(c).Testo.Length / 2)
        Next

        Dim TempInizioAllarmi As Integer

        For c = 0 To AllarmeS20.Count - 1

            If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316)) 'Interrotto dall'utente!..

            If c = 0 Then
                ' Example: last page at "000100" (256) with Dimensione 64, variables 30, strings
                ' 10 and bit strings 0 put the first alarm at 360, stored as "000168".
                TempInizioAllarmi = Convert.ToInt32(PaginaS20(NumPag - 1).ORG, 16) + PaginaS20(NumPag - 1).Dimensione + TmpDimVariabiliGraf + TmpDimStringa + TmpDimBitString
            Else
                TempInizioAllarmi = Convert.ToInt32(AllarmeS20(c - 1).ORG, 16) + AllarmeS20(c - 1).Dimensione
            End If

            AllarmeS20(c).ORG = Convert.ToString(TempInizioAllarmi, 16).PadLeft(6, "0"c).ToUpper
            ' PtrAlrm must already hold at least as many entries as AllarmeS20.
            ArrayListS20.PtrAlrm(c) = AllarmeS20(c).ORG.PadLeft(8, "0"c).ToUpper
        Next

    End Sub

    ''' <summary>
    ''' Graphic version: places the first alarm, then the used images after it, then rewrites the
    ''' image pointers in pages, variables and alarms.
    ''' </summary>
    Sub ResolvePtrArrayListGrafico()

        Dim StrAppoggio As String = String.Empty
        ' The last page is sized first because its Dimensione is used to place the first alarm.
        TrovaDimensionePaginaGrafica(PaginaS20.Count - 1)
        '*****************************************************************************************************
        For i = 0 To PaginaS20.Count - 1
            If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316)) 'Interrotto dall'utente!..
            'Puntatore inizio pagina
            ArrayListS20.PtrPage(i) = PaginaS20(i).ORG.PadLeft(8, "0"c)
        Next
        Dim TmpDimVariabiliGraf As Integer
        Dim TmpDimStringa As Integer = 0
        Dim TmpDimBitString As Integer = 0
        Dim TempInizioAllarmi As Integer

        TmpDimVariabiliGraf = 0
        For c = 0 To nVars - 1
            If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316)) 'Interrotto dall'utente!..
            TrovaDimensioneVariabile(c, 0)
            TmpDimVariabiliGraf += VarS20(c).Dimensione
        Next
        For c = 0 To nVars - 1
            If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316)) 'Interrotto dall'utente!..
            If ArrayStrS20.Count > c Then TmpDimStringa += CInt(ArrayStrS20(c).Testo.Length / 2)
        Next
        For c = 0 To nVars - 1
            If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316)) 'Interrotto dall'utente!..
            If ArrayBitStrS20.Count > c Then TmpDimBitString += CInt(ArrayBitStrS20(c).Testo.Length / 2)
        Next

        If Variabili_Costanti.Terminale.Display.ToUpper <> "NONE" Then
            ' Min(0, Count - 1) makes this loop handle only alarm 0, and it does not run when
            ' there are no alarms.
            For c = 0 To Min(0, AllarmeS20.Count - 1)

                If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316)) 'Interrotto dall'utente!..

                If c = 0 Then
                    TempInizioAllarmi = Convert.ToInt32(PaginaS20(NumPag - 1).ORG, 16) + PaginaS20(NumPag - 1).Dimensione + TmpDimVariabiliGraf + TmpDimStringa + TmpDimBitString
                Else
                    TempInizioAllarmi = Convert.ToInt32(AllarmeS20(c - 1).ORG, 16) + AllarmeS20(c - 1).Dimensione
                End If
                AllarmeS20(c).ORG = Convert.ToString(TempInizioAllarmi, 16).PadLeft(6, "0"c).ToUpper
                ArrayListS20.PtrAlrm(c) = AllarmeS20(c).ORG.PadLeft(8, "0"c).ToUpper
                ' StrAppoggio carries the running offset, here the start of alarm 0, and is where
                ' the first image will go.
                StrAppoggio = Hex(Convert.ToInt32(AllarmeS20(c).ORG, 16) + 0)
            Next
            ' With no alarms a single placeholder record and pointer are created, so PtrAlrm(0)
            ' and the image offset still exist.
            If AllarmeS20.Count = 0 Then
                AllarmeS20.Add(New StrutturaAllarmeS20)
                Array.Resize(ArrayListS20.PtrAlrm, 1)
                Dim i1 As Integer = Convert.ToInt32(PaginaS20(NumPag - 1).ORG, 16) + PaginaS20(NumPag - 1).Dimensione + TmpDimVariabiliGraf + TmpDimStringa + TmpDimBitString
                AllarmeS20(0).ORG = Convert.ToString(i1, 16).PadLeft(6, "0"c).ToUpper
                ArrayListS20.PtrAlrm(0) = AllarmeS20(0).ORG.PadLeft(8, "0"c).ToUpper
                StrAppoggio = Hex(Convert.ToInt32(AllarmeS20(0).ORG, 16) + AllarmeS20(0).Dimensione)
            End If
        End If

        Dim No As Integer
        Variabili_Costanti.ImgCompilate = New List(Of StrutturaImmaginiS20)
        '*****************************************************************************************************
        'immagini
        For i = 0 To Variabili_Costanti.ImgGrafica.Count - 1
            ' Only images reported as in use by ControllaUsoImmagine get a compiled record and an
            ' offset.
            If Funzioni_Grafiche.ControllaUsoImmagine(i, False) Then
                If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316)) 'Interrotto dall'utente!..
                Variabili_Costanti.ImgCompilate.Add(New StrutturaImmaginiS20)
                If i = 0 Then
                    ' The first image starts at the offset left in StrAppoggio by the alarm step.
                    No = Convert.ToInt32(StrAppoggio, 16)
                Else
                    No = Convert.ToInt32(Variabili_Costanti.ImgCompilate(i - 1).ORG, 16) + Variabili_Costanti.ImgCompilate(i - 1).Dimensione
                End If
                LabelInfo = ResourcesLang(129) & " : " & (i + 1).ToString & " / " & Variabili_Costanti.ImgGrafica.Count.ToString
                'Offset immagine dall'inizio del file di configurazione
                Variabili_Costanti.ImgCompilate(i).ORG = Hex$(No).PadLeft(6, "0"c).ToUpper
                StrAppoggio = Variabili_Costanti.ImgCompilate(i).ORG
                Variabili_Costanti.ImgCompilate(i).IdObj = i
                'Lunghezza blocco immagine
                TrovaDimensioneObjGrafico(i)
                ' StrAppoggio moves to the end of this image, so it ends up past the last placed
                ' image.
                StrAppoggio = Hex$(Convert.ToInt32(StrAppoggio, 16) + Variabili_Costanti.ImgCompilate(i).Dimensione)
            End If
        Next

        For i = 0 To NumPag - 1
            For j = 0 To PaginaS20(i).Oggetto.Count - 1
                If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316)) 'Interrotto dall'utente!..
                If PaginaS20(i).Oggetto(j).Tipo = Tipo_Oggetto.Immagine Then
                    ' Page image objects keep the image index in IdVar, which is replaced here by
                    ' that image's 8-digit offset.
                    PaginaS20(i).Oggetto(j).ptrObjPagina = Variabili_Costanti.ImgCompilate(PaginaS20(i).Oggetto(j).IdVar).ORG.PadLeft(8, "0"c)
                End If
            Next
        Next

        For i = 0 To nVars - 1
            For j = 0 To VarS20(i).ptrVarObj.Count - 1
                ' Blank entries are left as they are; any other entry is an image index and is
                ' turned into that image's offset.
                If Trim(VarS20(i).ptrVarObj(j)) = String.Empty Then
                Else
                    VarS20(i).ptrVarObj(j) = Variabili_Costanti.ImgCompilate(CInt(VarS20(i).ptrVarObj(j))).ORG.PadLeft(8, "0"c)
                End If
            Next
        Next
        ' The first alarm pointer is moved to the offset after the last image.
        If ArrayListS20.PtrAlrm.Count > 0 Then ArrayListS20.PtrAlrm(0) = StrAppoggio.ToString.PadLeft(8, "0"c)

        For i = 0 To NumAlr - 1
            For j = 0 To AllarmeS20(i).Oggetto.Count - 1
                If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316)) 'Interrotto dall'utente!..
                If AllarmeS20(i).Oggetto(j).Tipo = Tipo_Oggetto.Immagine Then
                    ' Alarm image objects are resolved the same way as page image objects.
                    AllarmeS20(i).Oggetto(j).ptrObjPagina = Variabili_Costanti.ImgCompilate(AllarmeS20(i).Oggetto(j).IdVar).ORG.PadLeft(8, "0"c)
                End If
            Next
        Next

    End Sub

#End Region

#End Region

#Region "Risoluzione Variabili"

    'Gestione Ptr Var Pagina
    Sub ResolvePtrVarPagina()

        ' Lays out each page record: text at ORG+22, then the variable table, then the pressed-key
        ' table, then the released-key table.
        Dim TempPtr As Integer
        Dim TempDimVar As Integer
        Dim TempNumPulsanti As Integer

        'Key macro e testo
        For i = 0 To PaginaS20.Count - 1
            PaginaS20(i).PtrText = Hex(Convert.ToInt32(PaginaS20(i).ORG, 16) + 22).PadLeft(8, "0"c)
            If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316)) 'Interrotto dall'utente!..
            ' The text area holds one character per row and column for each language.
            TempPtr = Convert.ToInt32(PaginaS20(i).PtrText, 16) + (Variabili_Costanti.Lingue.Count * Variabili_Costanti.Terminale.NumRows * Variabili_Costanti.Terminale.NumCols)
            PaginaS20(i).PtrVars = Hex(TempPtr).PadLeft(8, "0"c).ToUpper
            ' Example: ORG 256 gives text at 278; 2 languages at 8 rows by 40 columns add 640, so
            ' vars start at 918. Three variables at 6 bytes each plus 1 put PtrKeyP at 937.
            TempPtr = Convert.ToInt32(PaginaS20(i).PtrVars, 16) + 1 + (6 * PaginaS20(i).VarPagina.Length)
            PaginaS20(i).PtrKeyP = Hex(TempPtr).PadLeft(8, "0"c).ToUpper
            TempNumPulsanti = 0
            For j = 0 To PaginaS20(i).Key.Count - 1
                ' Only keys whose first macro is not MAC_NULL take space; with Option Compare Text
                ' the comparison ignores case.
                If PaginaS20(i).Key(j).Macro(0) <> "MAC_NULL" Then TempNumPulsanti += 1
            Next
            ' Two active keys give 937 + 6 + 14 = 957 for PtrKeyR.
            TempPtr = Convert.ToInt32(PaginaS20(i).PtrKeyP, 16) + 6 + (7 * TempNumPulsanti)
            PaginaS20(i).PtrKeyR = Hex(TempPtr).PadLeft(8, "0"c).ToUpper
        Next

        ' VarS20 is used in order across all pages, so the pages' nVars counts together must not
        ' exceed the VarS20 entries.
        TempDimVar = 0
        'Gestione Ptr Vars Pagina
        For i = 0 To PaginaS20.Count - 1
            ' nVars is held as a hex string, so it is parsed in base 16.
            For j = 0 To Convert.ToInt32(PaginaS20(i).nVars, 16) - 1
                PaginaS20(i).VarPagina(j).ptrVarPagina = VarS20(TempDimVar).ORG.PadLeft(8, "0"c).ToUpper
                TempDimVar += 1
            Next
        Next

    End Sub

#End Region

End Class
