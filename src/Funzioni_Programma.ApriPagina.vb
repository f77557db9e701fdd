' Loads saved page definitions line by line: each call takes the page number from the key and
' stores the value in the matching field of the text-mode or graphic-mode page tables. Keys are
' matched by substring in one If/ElseIf chain, and the first match wins. Most branches write into
' the element added last, so line order is part of the format. The page-name line sets the page
' up, and objects, touch keys, key texts, menu items and text variables are each created by one
' line that must precede their other fields.
Option Compare Text

Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports ComponentFactory.Krypton.Toolkit
Imports System.Reflection

Partial Module Funzioni_Programma
    ''' <summary>
    ''' FileLine must hold the page number right after its first four characters. Several branches
    ''' also search it for "=", so the key is expected to still carry that sign. Valore is the value
    ''' to store. FlgAddPage only matters for the _NomePagina line: False deletes any page already
    ''' loaded with the same number first, and True goes straight to AggiungiPagina.
    ''' </summary>
    Public Sub ApriPagina(ByVal FileLine As String, ByVal Valore As String, ByVal FlgAddPage As Boolean)
        Dim IdOgg As Integer
        ' Reads the digits from index 4 up to the next underscore, e.g. a key shaped like
        ' xxxx12_NomePagina gives 12. The result goes into the module-level Id, not a local, so it
        ' stays set after the call.
        Id = Convert.ToInt32(FileLine.Substring(4, FileLine.IndexOf("_", 4) - 4))
        If FileLine.Contains("_NomePagina") Then 'Legge il nome della pagina
            ' Deleting before AggiungiPagina(Id) means the lines that follow fill a freshly added
            ' page instead of one left over from an earlier load.
            If FlgAddPage = False Then
                MDIMain.EseguiCancellazionePagina(Id)
            End If
            AggiungiPagina(Id)
            ' Terminale.Display picks the table for page-level values: "TEXT" goes to PaginaText
            ' and any other setting goes to PaginaGraph. Under Option Compare Text every =
            ' comparison of strings in this module ignores case, while String.Contains stays
            ' case-sensitive.
            If Terminale.Display.ToUpper = "TEXT" Then
                PaginaText(Id).NomePagina = Valore
            Else
                PaginaGraph(Id).NomePagina = Valore
            End If
        ElseIf FileLine.Contains("_Attributi") Then 'Legge gli attributi della pagina
            If Terminale.Display.ToUpper = "TEXT" Then
                PaginaText(Id).Attributi = Valore
            Else
                PaginaGraph(Id).Attributi = Valore
            End If
        ElseIf FileLine.Contains("_ColoreSfondo") Then
            ' Colours are saved as one packed ARGB integer that Color.FromArgb(Int32) unpacks,
            ' e.g. -1 becomes opaque white and -16777216 opaque black. These three colour keys
            ' write only to PaginaGraph, whatever the display mode.
            PaginaGraph(Id).ColoreSfondo = System.Drawing.Color.FromArgb(CInt(Valore))
        ElseIf FileLine.Contains("_ColoreEditorVar") Then
            PaginaGraph(Id).ColoreEditorVar = System.Drawing.Color.FromArgb(CInt(Valore))
        ElseIf FileLine.Contains("_ColoreGriglia") Then
            PaginaGraph(Id).ColoreGriglia = System.Drawing.Color.FromArgb(CInt(Valore))
        ElseIf (FileLine.Contains("_Obj_")) Then 'Legge l'elenco degli oggetti della grafica
            ' IdOgg is taken before any _IdObj add, so every property line addresses the object
            ' added last. An object's _IdObj line must therefore come before its other fields; on
            ' an empty object list IdOgg is -1.
            IdOgg = PaginaGraph(Id).Oggetto.Count - 1
            If (FileLine.Contains("_IdObj")) Then
                PaginaGraph(Id).Oggetto.Add(New StrutturaOggetto) 'Aggiunge un nuovo oggetto 
                ' Keeps IdObj equal to the object's position in the list. With three objects
                ' loaded the new one sits at index 3, so a saved value of 5 is replaced by 3,
                ' while a saved 3 is kept.
                If CInt(Valore) <> PaginaGraph(Id).Oggetto.Count - 1 Then
                    PaginaGraph(Id).Oggetto(PaginaGraph(Id).Oggetto.Count - 1).IdObj = PaginaGraph(Id).Oggetto.Count - 1
                Else
                    PaginaGraph(Id).Oggetto(PaginaGraph(Id).Oggetto.Count - 1).IdObj = Valore
                End If
            ElseIf (FileLine.Contains("_Tipo")) Then
                PaginaGraph(Id).Oggetto(IdOgg).Tipo = CInt(Valore)
                ' With a 65536-colour terminal a Bar object gets thickness 4; a later _Spessore
                ' line for the same object overwrites it.
                If NumColors = 65536 AndAlso PaginaGraph(Id).Oggetto(IdOgg).Tipo = TipoOgg.Bar Then
                    PaginaGraph(Id).Oggetto(IdOgg).Spessore = 4
                End If
            ElseIf (FileLine.Contains("_Modo")) Then
                PaginaGraph(Id).Oggetto(IdOgg).Modo = Valore
            ElseIf (FileLine.Contains("_X=")) Then
                PaginaGraph(Id).Oggetto(IdOgg).X = Valore
            ElseIf (FileLine.Contains("_Y=")) Then
                PaginaGraph(Id).Oggetto(IdOgg).Y = Valore
            ElseIf (FileLine.Contains("_Width")) Then
                PaginaGraph(Id).Oggetto(IdOgg).Width = Valore
            ElseIf (FileLine.Contains("_Height")) Then
                PaginaGraph(Id).Oggetto(IdOgg).Height = Valore
            ElseIf (FileLine.Contains("_Spicchio_")) Then 'Aggiunge i singoli spicchi dell'FGauge
                ' The slice index is the single character just before "=", so only slices 0 to 9
                ' can be addressed. For example, a key ending in _Spicchio_7= sets Spicchi(7) from
                ' Check_True(Valore).
                Dim k As Integer = Convert.ToInt32(FileLine.Substring(FileLine.IndexOf("=") - 1, 1))
                PaginaGraph(Id).Oggetto(IdOgg).Spicchi(k) = Check_True(Valore)
            ElseIf (FileLine.Contains("_Spessore")) Then
                PaginaGraph(Id).Oggetto(IdOgg).Spessore = Valore
            ElseIf (FileLine.Contains("_ForeColor")) Then
                PaginaGraph(Id).Oggetto(IdOgg).ForeColor = System.Drawing.Color.FromArgb(CInt(Valore))
            ElseIf (FileLine.Contains("_BackColor")) Then
                PaginaGraph(Id).Oggetto(IdOgg).BackColor = System.Drawing.Color.FromArgb(CInt(Valore))
            ElseIf (FileLine.Contains("_BoxColor")) Then
                PaginaGraph(Id).Oggetto(IdOgg).BoxColor = System.Drawing.Color.FromArgb(CInt(Valore))
            ElseIf FileLine.Contains("_GraphColor") Then
                PaginaGraph(Id).Oggetto(IdOgg).GraphColor = System.Drawing.Color.FromArgb(CInt(Valore))
            ElseIf (FileLine.Contains("_Font")) Then
                PaginaGraph(Id).Oggetto(IdOgg).FontText = Valore
            ElseIf (FileLine.Contains("_IdVar")) Then
                PaginaGraph(Id).Oggetto(IdOgg).IdVar = Valore
            ElseIf (FileLine.Contains("_DimCarattere")) Then
                PaginaGraph(Id).Oggetto(IdOgg).DimCarattere = Valore
            ElseIf (FileLine.Contains("_FormaCursore")) Then
                PaginaGraph(Id).Oggetto(IdOgg).FormaCursore = Valore
            ElseIf (FileLine.Contains("_DataSavePos")) Then
                PaginaGraph(Id).Oggetto(IdOgg).DataSavePos = Valore
            ElseIf (FileLine.Contains("_Code")) Then
                PaginaGraph(Id).Oggetto(IdOgg).Code = Valore
            ElseIf (FileLine.Contains("_Grandezza")) Then
                PaginaGraph(Id).Oggetto(IdOgg).Grandezza = Valore
            ElseIf (FileLine.Contains("_BOX")) Then
                PaginaGraph(Id).Oggetto(IdOgg).BOX = Check_True(Valore)
            ElseIf (FileLine.Contains("_LAMPEGGIO")) Then
                PaginaGraph(Id).Oggetto(IdOgg).LAMPEGGIO = Check_True(Valore)
            ElseIf (FileLine.Contains("_COL_DINAMICO")) Then
                PaginaGraph(Id).Oggetto(IdOgg).COL_DINAMICO = Check_True(Valore)
            ElseIf (FileLine.Contains("_ObjText")) Then
                Dim LinguaText As Integer
                ' Every object-text value starts with its language number and a colon, e.g.
                ' "2:Start" is language 2 with the text Start. Everything after the first colon is
                ' the field value.
                LinguaText = Convert.ToInt32(Valore.Substring(0, Valore.IndexOf(":")))
                If (FileLine.Contains(".Testo")) Then
                    ' A new entry is added under the key Testo.Count and then addressed by
                    ' LinguaText. The two only coincide when an object's languages arrive as 0, 1,
                    ' 2 and so on.
                    PaginaGraph(Id).Oggetto(IdOgg).Testo.Add(PaginaGraph(Id).Oggetto(IdOgg).Testo.Count, New StrutturaTestoGraph)
                    PaginaGraph(Id).Oggetto(IdOgg).Testo(LinguaText).Testo = Valore.Substring(Valore.IndexOf(":") + 1)
                    ' The object's current X, Y and DimCarattere become this language's defaults,
                    ' so those object lines must precede its texts. Later .X_Lang, .Y_Lang or
                    ' .Dim_Lang lines replace the defaults.
                    PaginaGraph(Id).Oggetto(IdOgg).Testo(LinguaText).X_Lang = PaginaGraph(Id).Oggetto(IdOgg).X
                    PaginaGraph(Id).Oggetto(IdOgg).Testo(LinguaText).Y_Lang = PaginaGraph(Id).Oggetto(IdOgg).Y
                    PaginaGraph(Id).Oggetto(IdOgg).Testo(LinguaText).Dim_Lang = PaginaGraph(Id).Oggetto(IdOgg).DimCarattere
                ElseIf (FileLine.Contains(".ForeColor")) Then
                    PaginaGraph(Id).Oggetto(IdOgg).Testo(LinguaText).ForeColor = System.Drawing.Color.FromArgb(CInt(Valore.Substring(Valore.IndexOf(":") + 1)))
                ElseIf (FileLine.Contains(".BackColor")) Then
                    PaginaGraph(Id).Oggetto(IdOgg).Testo(LinguaText).BackColor = System.Drawing.Color.FromArgb(CInt(Valore.Substring(Valore.IndexOf(":") + 1)))
                ElseIf (FileLine.Contains(".FontText")) Then
                    PaginaGraph(Id).Oggetto(IdOgg).Testo(LinguaText).FontText = Valore.Substring(Valore.IndexOf(":") + 1)
                ElseIf (FileLine.Contains(".X_Lang")) Then
                    PaginaGraph(Id).Oggetto(IdOgg).Testo(LinguaText).X_Lang = CInt(Valore.Substring(Valore.IndexOf(":") + 1))
                ElseIf (FileLine.Contains(".Y_Lang")) Then
                    PaginaGraph(Id).Oggetto(IdOgg).Testo(LinguaText).Y_Lang = CInt(Valore.Substring(Valore.IndexOf(":") + 1))
                ElseIf (FileLine.Contains(".Dim_Lang")) Then
                    PaginaGraph(Id).Oggetto(IdOgg).Testo(LinguaText).Dim_Lang = Valore.Substring(Valore.IndexOf(":") + 1)
                End If
            ElseIf (FileLine.Contains("_KeyTouch_")) Then
                Dim IdPuls As Integer
                ' 10 is the length of "_KeyTouch_", so PosId points at the key number, which ends
                ' at the next underscore.
                Dim PosId As Integer = FileLine.IndexOf("_KeyTouch_") + 10
                ' Only PulsanteRett and MemoTouch objects hold several keys addressed by that
                ' number; every other type keeps all its key fields in entry 0.
                If PaginaGraph(Id).Oggetto(IdOgg).Tipo = TipoOgg.PulsanteRett OrElse PaginaGraph(Id).Oggetto(IdOgg).Tipo = TipoOgg.MemoTouch Then
                    IdPuls = CInt(FileLine.Substring(PosId, FileLine.IndexOf("_", PosId) - PosId))
                Else
                    IdPuls = 0
                End If
                ' The _Immagine_P line is the one that appends a key entry, so it must be the
                ' first line of each key; the other key lines only modify an existing entry. IdKey
                ' is parsed from the key number even for types that use entry 0.
                If FileLine.Contains("_Immagine_P") Then
                    PaginaGraph(Id).Oggetto(IdOgg).KeyTouch.Add(New StrutturaPulsanteTouch)
                    PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).IdKey = CInt(FileLine.Substring(PosId, FileLine.IndexOf("_", PosId) - PosId))
                    PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).Immagini(0) = Valore
                ElseIf FileLine.Contains("_Macro_P") Then
                    PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).Macro(0) = Valore
                ElseIf FileLine.Contains("_PaginaDATA_P") Then
                    PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).PaginaDATA(0) = Valore
                ElseIf FileLine.Contains("_ValoreBit_P") Then
                    PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).ValoreBit(0) = Valore
                ElseIf FileLine.Contains("_IndPLC_P") Then
                    PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).IndPLC(0) = Valore
                ElseIf FileLine.Contains("_PortaCOM_P") Then
                    PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).PortaCOM(0) = Valore
                    ' When Terminale.Opzioni(13) And Terminale.ModePLCTerm evaluates true, the _P
                    ' port is copied into slot 1 as well. A later _PortaCOM_R line for the same
                    ' key still overwrites that copy.
                    If Terminale.Opzioni(13) And Terminale.ModePLCTerm Then
                        PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).PortaCOM(1) = Valore
                    End If
                ElseIf FileLine.Contains("_Immagine_R") Then
                    PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).Immagini(1) = Valore
                ElseIf FileLine.Contains("_Macro_R") Then
                    PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).Macro(1) = Valore
                ElseIf FileLine.Contains("_PaginaDATA_R") Then
                    PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).PaginaDATA(1) = Valore
                ElseIf FileLine.Contains("_ValoreBit_R") Then
                    PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).ValoreBit(1) = Valore
                ElseIf (FileLine.Contains("_IndPLC_R")) Then
                    PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).IndPLC(1) = Valore
                ElseIf (FileLine.Contains("_PortaCOM_R")) Then
                    PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).PortaCOM(1) = Valore
                ElseIf (FileLine.Contains("_StatoLed")) Then
                    PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).StatoLed = Check_True(Valore)
                ElseIf (FileLine.Contains("_Trasparente")) Then
                    PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).Trasparente = Check_True(Valore)
                ElseIf FileLine.Contains("_Nome") Then
                    ' With fixed key names enabled, a checkbox must not reuse the name held in
                    ' entry 0 of another checkbox already loaded on this page; the comparison
                    ' ignores case. On a clash the name is replaced by
                    ' CercaPrimoKEY_Disponibile(Id, IdOgg). Objects loaded after this one are not
                    ' part of the scan.
                    If NOMI_KEY_TOUCH_FISSI AndAlso PaginaGraph(Id).Oggetto(IdOgg).Tipo = TipoOgg.Checkbox Then
                        Dim FlgNomeUguale As Boolean = False
                        For i = 0 To PaginaGraph(Id).Oggetto.Count - 1
                            If PaginaGraph(Id).Oggetto(i).Tipo = TipoOgg.Checkbox AndAlso i <> IdOgg AndAlso _
                                PaginaGraph(Id).Oggetto(i).KeyTouch(0).Nome = Valore Then
                                FlgNomeUguale = True
                                Exit For
                            End If
                        Next
                        If FlgNomeUguale Then
                            Valore = CercaPrimoKEY_Disponibile(Id, IdOgg)
                        End If
                    End If
                    PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).Nome = Valore
                ElseIf FileLine.Contains("_TextMenu") Then
                    Dim Lingua As Integer = Convert.ToInt32(Valore.Substring(0, Valore.IndexOf(":")))
                    ' When language 0 arrives, TextMenu gets an empty string for every language in
                    ' Lingue that has no key yet. For example, with three languages and only
                    ' language 0 saved, keys 1 and 2 end up empty.
                    If Lingua = 0 Then
                        For i = 0 To Lingue.Count - 1 'Per il versioni precedenti alla 1.5.6 controlla che tutte le lingue abbiamo un testo
                            If PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextMenu.ContainsKey(i) = False Then
                                PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextMenu.Add(i, String.Empty)
                            End If
                        Next
                    End If
                    PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextMenu(Lingua) = Valore.Substring(Valore.IndexOf(":") + 1)
                ElseIf (FileLine.Contains("_TextTouch_")) Then
                    Dim Pos As Integer = FileLine.IndexOf("_TextTouch_") + 11
                    ' 11 is the length of "_TextTouch_"; the text number runs up to the next
                    ' underscore.
                    Dim IdText As Integer = CInt(FileLine.Substring(Pos, FileLine.IndexOf("_", Pos) - Pos))
                    Dim Lingua As Integer
                    If (FileLine.Contains("Keytext.X=")) Then
                        ' The Keytext.X= line appends the text entry when its number is past the
                        ' end of the list, so it must be the first line of each key text. The "="
                        ' in the marker stops Keytext.X_Lang lines from matching here.
                        If (IdText >= PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch.Count) Then
                            PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch.Add(New StrutturaTestoKeyTouch)
                        End If
                        PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).X = CInt(Valore)
                    ElseIf (FileLine.Contains("Keytext.Y=")) Then
                        PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).Y = CInt(Valore)
                    ElseIf (FileLine.Contains("Keytext.H")) Then
                        PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).Height = CInt(Valore)
                    ElseIf (FileLine.Contains("Keytext.Dim=")) Then
                        PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).DimCarattere = Valore
                    ElseIf (FileLine.Contains("Keytext.Modo")) Then
                        PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).Modo = Valore
                    ElseIf (FileLine.Contains("Keytext.IdText")) Then
                        PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).IdText = Valore
                    ElseIf (FileLine.Contains("Keytext.Testo")) Then
                        ' Per-language entries are not created here, so Testo(Lingua) must already
                        ' exist. The key text's current X, Y and DimCarattere are copied as that
                        ' language's defaults, as for object texts above.
                        Lingua = Convert.ToInt32(Valore.Substring(0, Valore.IndexOf(":")))
                        PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).Testo(Lingua).Testo = Valore.Substring(Valore.IndexOf(":") + 1)
                        PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).Testo(Lingua).X_Lang = PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).X
                        PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).Testo(Lingua).Y_Lang = PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).Y
                        PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).Testo(Lingua).Dim_Lang = PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).DimCarattere
                    ElseIf (FileLine.Contains("Keytext.ForeColor")) Then
                        Lingua = Convert.ToInt32(Valore.Substring(0, Valore.IndexOf(":")))
                        PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).Testo(Lingua).ForeColor = System.Drawing.Color.FromArgb(CInt(Valore.Substring(Valore.IndexOf(":") + 1)))
                    ElseIf (FileLine.Contains("Keytext.BackColor")) Then
                        Lingua = Convert.ToInt32(Valore.Substring(0, Valore.IndexOf(":")))
                        PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).Testo(Lingua).BackColor = System.Drawing.Color.FromArgb(CInt(Valore.Substring(Valore.IndexOf(":") + 1)))
                    ElseIf (FileLine.Contains("Keytext.FontText")) Then
                        Lingua = Convert.ToInt32(Valore.Substring(0, Valore.IndexOf(":")))
                        ' The width is worked out when the font line is read, so the Keytext.Testo
                        ' line must already be loaded. For Modo "IMAGE" the width is 0. Otherwise
                        ' height and width are measured from the font, with the second character
                        ' of DimCarattere passed as the size, e.g. "x3" passes 3.
                        PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).Testo(Lingua).FontText = CInt(Valore.Substring(Valore.IndexOf(":") + 1))
                        If PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).Modo = "IMAGE" Then
                            LarghezzaFont = 0
                        Else
                            ' AltezzaFont and LarghezzaFont are module-level values, not locals.
                            ' The width stored below is read from LarghezzaFont after these calls,
                            ' and the return value of CalcolaLarghezzaTesto is not used.
                            AltezzaFont = CalcolaAltezzaTesto(PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).Testo(Lingua).FontText, PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).DimCarattere, 2)
                            CalcolaLarghezzaTesto(PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).Testo(Lingua).Testo, PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).Testo(Lingua).FontText, CInt(PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).DimCarattere.Substring(1, 1)), 2)
                        End If
                        PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).Testo(Lingua).Width = LarghezzaFont
                    ElseIf (FileLine.Contains("Keytext.Width")) Then
                        Lingua = Convert.ToInt32(Valore.Substring(0, Valore.IndexOf(":")))
                        PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).Testo(Lingua).Width = CInt(Valore.Substring(Valore.IndexOf(":") + 1))
                    ElseIf (FileLine.Contains("Keytext.X_Lang")) Then
                        Lingua = Convert.ToInt32(Valore.Substring(0, Valore.IndexOf(":")))
                        PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).Testo(Lingua).X_Lang = CInt(Valore.Substring(Valore.IndexOf(":") + 1))
                    ElseIf (FileLine.Contains("Keytext.Y_Lang")) Then
                        Lingua = Convert.ToInt32(Valore.Substring(0, Valore.IndexOf(":")))
                        PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).Testo(Lingua).Y_Lang = CInt(Valore.Substring(Valore.IndexOf(":") + 1))
                    ElseIf (FileLine.Contains("Keytext.Dim_Lang")) Then
                        Lingua = Convert.ToInt32(Valore.Substring(0, Valore.IndexOf(":")))
                        PaginaGraph(Id).Oggetto(IdOgg).KeyTouch(IdPuls).TextTouch(IdText).Testo(Lingua).Dim_Lang = Valore.Substring(Valore.IndexOf(":") + 1)
                    End If
                End If
            ElseIf (FileLine.Contains("_DropDownMenuItem_")) Then
                Dim PosId As Integer = FileLine.IndexOf("_DropDownMenuItem_") + "_DropDownMenuItem_".Length
                ' PosId points past "_DropDownMenuItem_", and the item number runs to the next
                ' underscore.
                Dim IdItem As Integer = CInt(FileLine.Substring(PosId, FileLine.IndexOf("_", PosId) - PosId))
                If FileLine.Contains("_NumSottomenu") Then
                    ' The _NumSottomenu line appends the item, so it must come first for each
                    ' item. Items must also arrive in order for IdItem to match the list position.
                    PaginaGraph(Id).Oggetto(IdOgg).ItemMenuTendina.Add(New StrutturaItemMenuTendina)
                    PaginaGraph(Id).Oggetto(IdOgg).ItemMenuTendina(IdItem).NumSottomenu = CInt(Valore)
                Else
                    ' The language number lies between "_TextMenu_" and "=", e.g. _TextMenu_1=Open
                    ' gives language 1. The key is added empty and then filled, so each item and
                    ' language pair is expected only once.
                    Dim PosLing As Integer = FileLine.IndexOf("_TextMenu_") + "_TextMenu_".Length
                    Dim LinguaMenu As Integer = CInt(FileLine.Substring(PosLing, FileLine.IndexOf("=", PosLing) - PosLing))
                    PaginaGraph(Id).Oggetto(IdOgg).ItemMenuTendina(IdItem).TextMenu.Add(LinguaMenu, String.Empty)
                    PaginaGraph(Id).Oggetto(IdOgg).ItemMenuTendina(IdItem).TextMenu(LinguaMenu) = Valore
                End If
            End If

        ElseIf (FileLine.Contains("_Testo")) Then
            ' Text-page lines carry "row:text". Keys containing _Obj_ are handled earlier in the
            ' chain, so object lines never reach this branch.
            Dim Riga As Integer = Convert.ToInt32(Valore.Substring(0, Valore.IndexOf(":")))
            PaginaText(Id).Testo(Riga) = Valore.Substring(Valore.IndexOf(":") + 1)
            ' Short text is right-padded to NumCols * NumRows characters: with 20 × 4 = 80, a
            ' 50-character value gains 30 spaces. The product goes through CByte, so it must stay
            ' within 0 to 255.
            If (PaginaText(Id).Testo(Riga).Length < CByte(Terminale.NumCols * Terminale.NumRows)) Then 'Verifica che la stringa abbia la stessa lunghezza della riga
                PaginaText(Id).Testo(Riga) = PaginaText(Id).Testo(Riga).PadRight(CByte(Terminale.NumCols * Terminale.NumRows), " ") 'Se no la vecchia riempie con degli spazi
            End If
        ElseIf (FileLine.Contains("_Tasto_")) Then
            Dim VarInt As Integer
            ' Walks the keys from the last index down and takes the first whose Nome matches,
            ' ignoring case, the start of the text after "_Tasto_". If none matches, VarInt stays
            ' 0. Pulsanti must have at least Terminale.Key.Count entries, and each name must fit
            ' within the rest of the line.
            For i = Terminale.Key.Count - 1 To 0 Step -1 'Cerca tra tutti i tasti l'IdKey corrispondente
                Dim PosId As Integer = FileLine.IndexOf("_Tasto_") + "_Tasto_".Length
                If Terminale.Display.ToUpper = "TEXT" Then
                    If (PaginaText(Id).Pulsanti(i).Nome = FileLine.Substring(PosId, PaginaText(Id).Pulsanti(i).Nome.Length)) Then
                        VarInt = i
                        Exit For
                    End If
                Else
                    If (PaginaGraph(Id).Pulsanti(i).Nome = FileLine.Substring(PosId, PaginaGraph(Id).Pulsanti(i).Nome.Length)) Then
                        VarInt = i
                        Exit For
                    End If
                End If
            Next
            ' The _Macro_P line also records the key's index as IdKey. As with touch keys, _P
            ' fields fill slot 0 and _R fields fill slot 1, on the text or graphic page according
            ' to Terminale.Display.
            If FileLine.Contains("_Macro_P") Then
                If (Terminale.Display.ToUpper = "TEXT") Then
                    PaginaText(Id).Pulsanti(VarInt).IdKey = VarInt
                    PaginaText(Id).Pulsanti(VarInt).Macro(0) = Valore
                Else
                    PaginaGraph(Id).Pulsanti(VarInt).IdKey = VarInt
                    PaginaGraph(Id).Pulsanti(VarInt).Macro(0) = Valore
                End If
            ElseIf FileLine.Contains("_PaginaDATA_P") Then
                If Terminale.Display.ToUpper = "TEXT" Then
                    PaginaText(Id).Pulsanti(VarInt).PaginaDATA(0) = Valore
                Else
                    PaginaGraph(Id).Pulsanti(VarInt).PaginaDATA(0) = Valore
                End If
            ElseIf FileLine.Contains("_ValoreBit_P") Then
                If Terminale.Display.ToUpper = "TEXT" Then
                    PaginaText(Id).Pulsanti(VarInt).ValoreBit(0) = Valore
                Else
                    PaginaGraph(Id).Pulsanti(VarInt).ValoreBit(0) = Valore
                End If
            ElseIf FileLine.Contains("_IndPLC_P") Then
                If Terminale.Display.ToUpper = "TEXT" Then
                    PaginaText(Id).Pulsanti(VarInt).IndPLC(0) = Valore
                Else
                    PaginaGraph(Id).Pulsanti(VarInt).IndPLC(0) = Valore
                End If
            ElseIf FileLine.Contains("_PortaCOM_P") Then
                If Terminale.Display.ToUpper = "TEXT" Then
                    PaginaText(Id).Pulsanti(VarInt).PortaCOM(0) = Valore
                Else
                    PaginaGraph(Id).Pulsanti(VarInt).PortaCOM(0) = Valore
                End If
            ElseIf FileLine.Contains("_Macro_R") Then
                If Terminale.Display.ToUpper = "TEXT" Then
                    PaginaText(Id).Pulsanti(VarInt).Macro(1) = Valore
                Else
                    PaginaGraph(Id).Pulsanti(VarInt).Macro(1) = Valore
                End If
            ElseIf FileLine.Contains("_PaginaDATA_R") Then
                If Terminale.Display.ToUpper = "TEXT" Then
                    PaginaText(Id).Pulsanti(VarInt).PaginaDATA(1) = Valore
                Else
                    PaginaGraph(Id).Pulsanti(VarInt).PaginaDATA(1) = Valore
                End If
            ElseIf FileLine.Contains("_ValoreBit_R") Then
                If Terminale.Display.ToUpper = "TEXT" Then
                    PaginaText(Id).Pulsanti(VarInt).ValoreBit(1) = Valore
                Else
                    PaginaGraph(Id).Pulsanti(VarInt).ValoreBit(1) = Valore
                End If
            ElseIf FileLine.Contains("_IndPLC_R") Then
                If Terminale.Display.ToUpper = "TEXT" Then
                    PaginaText(Id).Pulsanti(VarInt).IndPLC(1) = Valore
                Else
                    PaginaGraph(Id).Pulsanti(VarInt).IndPLC(1) = Valore
                End If
            ElseIf FileLine.Contains("_PortaCOM_R") Then
                If Terminale.Display.ToUpper = "TEXT" Then
                    PaginaText(Id).Pulsanti(VarInt).PortaCOM(1) = Valore
                Else
                    PaginaGraph(Id).Pulsanti(VarInt).PortaCOM(1) = Valore
                End If
            ElseIf FileLine.Contains("_StatoLed") Then
                If Terminale.Display.ToUpper = "TEXT" Then
                    PaginaText(Id).Pulsanti(VarInt).StatoLed = Check_True(Valore)
                Else
                    PaginaGraph(Id).Pulsanti(VarInt).StatoLed = Check_True(Valore)
                End If
            ElseIf FileLine.Contains("_Trasparente") Then
                If Terminale.Display.ToUpper = "TEXT" Then
                    PaginaText(Id).Pulsanti(VarInt).Trasparente = Check_True(Valore)
                Else
                    PaginaGraph(Id).Pulsanti(VarInt).Trasparente = Check_True(Valore)
                End If
            End If
        ElseIf (FileLine.Contains("_Var_")) Then
            ' Variables exist only on text pages; the number after "_Var_" becomes IdVar.
            Dim PosId As Integer = FileLine.IndexOf("_Var_") + "_Var_".Length
            Dim VarInt As Integer = Convert.ToInt32(FileLine.Substring(PosId, FileLine.IndexOf("_", PosId) - PosId))
            If FileLine.Contains("_Riga") Then
                ' The _Riga line appends the variable, and _Colonna writes to the one appended
                ' last, so each variable's row line must come before its column line.
                PaginaText(Id).Variabili.Add(New StrutturaVariabilePagina)
                PaginaText(Id).Variabili(PaginaText(Id).Variabili.Count - 1).IdVar = VarInt
                PaginaText(Id).Variabili(PaginaText(Id).Variabili.Count - 1).Riga = Convert.ToInt32(Valore)
            ElseIf FileLine.Contains("_Colonna") Then
                PaginaText(Id).Variabili(PaginaText(Id).Variabili.Count - 1).Colonna = Convert.ToInt32(Valore)
            End If
        End If
    End Sub

End Module
