' Serializes one page of the terminal project as an INI-style section of key=value lines, written
' to the shared Variabili_Costanti.FileWriter. SalvaPagina uses Terminale.Display to choose
' between the text-mode page list PaginaText and the graphic page list PaginaGraph. It then walks
' that page's nested collections in a fixed order: texts, objects, touch keys, menu items, buttons
' and variables. Each field becomes one line. Every key starts with Pag_ and the page's IdPagina,
' and nested items add their own segment such as _Obj_<position> or _KeyTouch_<IdKey>. The writer
' must already be open, because nothing here opens, flushes or closes it, so a caller can append
' several pages in a row.
Option Compare Text
Imports System.Math
Imports System.Security.AccessControl
Imports System.Net.NetworkInformation
Imports System.IO.Ports
Imports System.Drawing.Imaging
Imports System.Net.Sockets
Partial Module Funzioni_Programma

    ''' <summary>
    ''' TmpIdPag is used only as the index into PaginaText or PaginaGraph. It must be in range for
    ''' whichever collection the display mode selects, otherwise the indexing throws after the
    ''' leading blank line has already been written.
    ''' </summary>
    Sub SalvaPagina(ByVal TmpIdPag As Integer)
        ' The empty line goes out before the section header, so pages saved one after another into
        ' the same writer are separated by a blank line.
        Variabili_Costanti.FileWriter.WriteLine("")
        ' Under Option Compare Text this equality test is case-insensitive anyway. Any display
        ' value other than TEXT, including an empty one, takes the graphic branch.
        If Terminale.Display.ToUpper = "TEXT" Then
            With PaginaText(TmpIdPag)
                ' The section name and every key prefix use the page's stored IdPagina, not
                ' TmpIdPag. A page at index 2 whose IdPagina is 7 is therefore written as
                ' [Pagina_7], with keys such as Pag_7_NomePagina.
                Variabili_Costanti.FileWriter.WriteLine("[Pagina_" & .IdPagina & "]")
                Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_NomePagina=" & .NomePagina)
                Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Attributi=" & .Attributi)

                ' Every text entry shares the key Pag_<id>_Testo, and the value joins the integer
                ' key and the text with a colon. For example, entry 3 holding ABC on page 5
                ' becomes Pag_5_Testo=3:ABC.
                For Each key As Integer In .Testo.Keys
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Testo=" & key & ":" & .Testo.Item(key))
                Next

                ' Buttons are identified in the key by Nome, so two buttons with the same name
                ' produce identical keys. Index 0 of each per-button array is written with suffix
                ' _P and index 1 with _R, so every such array needs at least two elements.
                For Each Item In .Pulsanti
                    ' Macro, PaginaDATA and ValoreBit are written only when the macro differs from
                    ' the MAC_NULL marker. Under Option Compare Text the test ignores case, so
                    ' mac_null is also skipped.
                    If Item.Macro(0) <> "MAC_NULL" Then
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_Macro_P=" & Item.Macro(0))
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_PaginaDATA_P=" & Item.PaginaDATA(0))
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_ValoreBit_P=" & Item.ValoreBit(0))
                    End If
                    ' IndPLC and PortaCOM for the _P side are written whatever the macro holds, so
                    ' every button gets these lines.
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_IndPLC_P=" & Item.IndPLC(0))
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_PortaCOM_P=" & Item.PortaCOM(0))

                    ' The _R side follows the same rule, using index 1 of each array.
                    If Item.Macro(1) <> "MAC_NULL" Then
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_Macro_R=" & Item.Macro(1))
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_PaginaDATA_R=" & Item.PaginaDATA(1))
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_ValoreBit_R=" & Item.ValoreBit(1))
                    End If

                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_IndPLC_R=" & Item.IndPLC(1))
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_PortaCOM_R=" & Item.PortaCOM(1))
                    ' StatoLed and Trasparente appear only when True, written as the text True. A
                    ' False value leaves no line at all for that key.
                    If Item.StatoLed = True Then
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_StatoLed=" & Item.StatoLed)
                    End If
                    If Item.Trasparente = True Then
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_Trasparente=" & Item.Trasparente)
                    End If
                Next

                ' The variables are read from the same page selected by TmpIdPag, whatever its
                ' IdPagina is.
                For Each Item In .Variabili
                    ' Variables are keyed by IdVar. Variable 12 at row 3, column 20 on page 5
                    ' gives Pag_5_Var_12_Riga=3 and Pag_5_Var_12_Colonna=20.
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Var_" & Item.IdVar & "_Riga=" & Item.Riga)
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Var_" & Item.IdVar & "_Colonna=" & Item.Colonna)
                Next
            End With
        Else
            ' Graphic pages write the same name and attribute lines as text pages, then three
            ' colours, then the drawing objects, and the page buttons last.
            With PaginaGraph(TmpIdPag)
                Variabili_Costanti.FileWriter.WriteLine("[Pagina_" & .IdPagina & "]")
                Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_NomePagina=" & .NomePagina)
                Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Attributi=" & .Attributi)
                ' Colours are stored as the signed 32-bit ARGB integer returned by ToArgb, so
                ' opaque red is written as -65536 and opaque white as -1.
                Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_ColoreSfondo=" & .ColoreSfondo.ToArgb)
                Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_ColoreEditorVar=" & .ColoreEditorVar.ToArgb)
                Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_ColoreGriglia=" & .ColoreGriglia.ToArgb)

                ' Objects are keyed by their position in Oggetto, not by IdObj, which is written
                ' as a separate value. Reordering the list changes the keys of every moved object.
                For Obj As Integer = 0 To .Oggetto.Count - 1

                    ' Each object line has the form Pag_<id>_Obj_<position>_<field>. For example,
                    ' the third object of page 5 with X equal to 40 gives Pag_5_Obj_2_X=40.
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_IdObj=" & .Oggetto(Obj).IdObj)
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_Tipo=" & .Oggetto(Obj).Tipo)
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_Modo=" & .Oggetto(Obj).Modo)
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_X=" & .Oggetto(Obj).X)
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_Y=" & .Oggetto(Obj).Y)
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_Width=" & .Oggetto(Obj).Width)
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_Height=" & .Oggetto(Obj).Height)

                    ' Slice values are written only for Tipo 4 or 5, one numbered line per slice
                    ' (_Spicchio_0, _Spicchio_1 and so on). Objects of any other type write no
                    ' slice lines even if their Spicchi list has entries.
                    If .Oggetto(Obj).Tipo = 4 Or .Oggetto(Obj).Tipo = 5 Then
                        For i As Integer = 0 To .Oggetto(Obj).Spicchi.Count - 1
                            Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_Spicchio_" & i.ToString & "=" & .Oggetto(Obj).Spicchi(i))
                        Next
                    End If

                    ' Spessore is written for every object; only the group that follows depends on
                    ' the display.
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_Spessore=" & .Oggetto(Obj).Spessore)
                    ' The object's four colours, its font, LAMPEGGIO and COL_DINAMICO are saved
                    ' only when the terminal has a colour display. With DisplayColori False none
                    ' of these seven keys is written.
                    If Terminale.DisplayColori = True Then
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_ForeColor=" & .Oggetto(Obj).ForeColor.ToArgb)
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_BackColor=" & .Oggetto(Obj).BackColor.ToArgb)
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_BoxColor=" & .Oggetto(Obj).BoxColor.ToArgb)
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_GraphColor=" & .Oggetto(Obj).GraphColor.ToArgb)
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_Font=" & .Oggetto(Obj).FontText)
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_LAMPEGGIO=" & .Oggetto(Obj).LAMPEGGIO)
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_COL_DINAMICO=" & .Oggetto(Obj).COL_DINAMICO)
                    End If
                    ' From here on the scalar fields are written for every object, regardless of
                    ' its type or of colour support.
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_IdVar=" & .Oggetto(Obj).IdVar)
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_DimCarattere=" & .Oggetto(Obj).DimCarattere)
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_FormaCursore=" & .Oggetto(Obj).FormaCursore)

                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_DataSavePos=" & .Oggetto(Obj).DataSavePos)
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_Code=" & .Oggetto(Obj).Code)
                    'inserimento codice figura
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_Grandezza=" & .Oggetto(Obj).Grandezza)
                    'inserimento box figura
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_BOX=" & .Oggetto(Obj).BOX)
                    ' Per-entry texts of the object each get their own key, and the value carries
                    ' the entry key before a colon, as in Pag_5_Obj_0_ObjText.Testo=1:Start.
                    ' Unlike the object's own colours above, these ForeColor, BackColor and
                    ' FontText lines are written even without a colour display.
                    For Each key As Integer In .Oggetto(Obj).Testo.Keys
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_ObjText.Testo=" & key & ":" & .Oggetto(Obj).Testo.Item(key).Testo)
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_ObjText.ForeColor=" & key & ":" & .Oggetto(Obj).Testo.Item(key).ForeColor.ToArgb)
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_ObjText.BackColor=" & key & ":" & .Oggetto(Obj).Testo.Item(key).BackColor.ToArgb)
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_ObjText.FontText=" & key & ":" & .Oggetto(Obj).Testo.Item(key).FontText)
                        ' X_Lang
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_ObjText.X_Lang=" & key & ":" & .Oggetto(Obj).Testo.Item(key).X_Lang)
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_ObjText.Y_Lang=" & key & ":" & .Oggetto(Obj).Testo.Item(key).Y_Lang)
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_ObjText.Dim_Lang=" & key & ":" & .Oggetto(Obj).Testo.Item(key).Dim_Lang)
                    Next
                    ' Touch keys are keyed by IdKey, so two keys on one object with the same IdKey
                    ' would produce colliding lines. The press and release images come first in
                    ' each half, and the _P/_R and MAC_NULL rules match those of the page buttons.
                    For Each Tasto In .Oggetto(Obj).KeyTouch
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_Immagine_P=" & Tasto.Immagini(0))
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_Nome=" & Tasto.Nome)
                        If Tasto.Macro(0) <> "MAC_NULL" Then
                            Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_Macro_P=" & Tasto.Macro(0))
                            Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_PaginaDATA_P=" & Tasto.PaginaDATA(0))
                            Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_ValoreBit_P=" & Tasto.ValoreBit(0))
                        End If
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_IndPLC_P=" & Tasto.IndPLC(0))
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_PortaCOM_P=" & Tasto.PortaCOM(0))
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_Immagine_R=" & Tasto.Immagini(1))
                        If Tasto.Macro(1) <> "MAC_NULL" Then
                            Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_Macro_R=" & Tasto.Macro(1))
                            Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_PaginaDATA_R=" & Tasto.PaginaDATA(1))
                            Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_ValoreBit_R=" & Tasto.ValoreBit(1))
                        End If
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_IndPLC_R=" & Tasto.IndPLC(1))
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_PortaCOM_R=" & Tasto.PortaCOM(1))
                        ' Unlike the page buttons, StatoLed and Trasparente are always written
                        ' here, so a False value produces an explicit line reading False.
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_StatoLed=" & Tasto.StatoLed)
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_Trasparente=" & Tasto.Trasparente)
                        ' Texts on a touch key are keyed by their list position. Each one writes
                        ' six scalar lines, then one group of lines for each entry in its own
                        ' Testo collection.
                        For Text As Integer = 0 To Tasto.TextTouch.Count - 1
                            Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_TextTouch_" & Text.ToString & "_Keytext.X=" & Tasto.TextTouch(Text).X)
                            Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_TextTouch_" & Text.ToString & "_Keytext.Y=" & Tasto.TextTouch(Text).Y)
                            Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_TextTouch_" & Text.ToString & "_Keytext.H=" & Tasto.TextTouch(Text).Height)
                            Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_TextTouch_" & Text.ToString & "_Keytext.Dim=" & Tasto.TextTouch(Text).DimCarattere)
                            Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_TextTouch_" & Text.ToString & "_Keytext.Modo=" & Tasto.TextTouch(Text).Modo)
                            Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_TextTouch_" & Text.ToString & "_Keytext.IdText=" & Tasto.TextTouch(Text).IdText)
                            For Each key As Integer In Tasto.TextTouch(Text).Testo.Keys
                                Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_TextTouch_" & Text.ToString & "_Keytext.Testo=" & key & ":" & Tasto.TextTouch(Text).Testo.Item(key).Testo)
                                ' Only the colour and font lines depend on DisplayColori. The
                                ' text, language position, size and Width lines are written in
                                ' both cases.
                                If Terminale.DisplayColori = True Then
                                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_TextTouch_" & Text.ToString & "_Keytext.ForeColor=" & key & ":" & Tasto.TextTouch(Text).Testo.Item(key).ForeColor.ToArgb)
                                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_TextTouch_" & Text.ToString & "_Keytext.BackColor=" & key & ":" & Tasto.TextTouch(Text).Testo.Item(key).BackColor.ToArgb)
                                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_TextTouch_" & Text.ToString & "_Keytext.FontText=" & key & ":" & Tasto.TextTouch(Text).Testo.Item(key).FontText)
                                End If
                                ' X_Lang
                                Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_TextTouch_" & Text.ToString & "_Keytext.X_Lang=" & key & ":" & Tasto.TextTouch(Text).Testo.Item(key).X_Lang)
                                Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_TextTouch_" & Text.ToString & "_Keytext.Y_Lang=" & key & ":" & Tasto.TextTouch(Text).Testo.Item(key).Y_Lang)
                                Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_TextTouch_" & Text.ToString & "_Keytext.Dim_Lang=" & key & ":" & Tasto.TextTouch(Text).Testo.Item(key).Dim_Lang)
                                ' Width is written only at this nested level. The object-level
                                ' ObjText entries above carry no Width line.
                                Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_TextTouch_" & Text.ToString & "_Keytext.Width=" & key & ":" & Tasto.TextTouch(Text).Testo.Item(key).Width)
                            Next
                        Next
                        ' TextMenu is written by position, each line holding the key and the value
                        ' found at the same position, joined by a colon on the shared _TextMenu
                        ' key.
                        For Text As Integer = 0 To Tasto.TextMenu.Keys.Count - 1
                            Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_KeyTouch_" & Tasto.IdKey & "_TextMenu=" & Tasto.TextMenu.Keys(Text) & ":" & Tasto.TextMenu.Values(Text))
                        Next
                    Next

                    ' Drop-down menu items are keyed by position. Each writes its NumSottomenu and
                    ' then one numbered line per menu text, so the second text of the first item
                    ' is _DropDownMenuItem_0_TextMenu_1.
                    For Button As Integer = 0 To .Oggetto(Obj).ItemMenuTendina.Count - 1
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_DropDownMenuItem_" & Button.ToString & "_NumSottomenu=" & .Oggetto(Obj).ItemMenuTendina(Button).NumSottomenu)
                        For text As Integer = 0 To .Oggetto(Obj).ItemMenuTendina(Button).TextMenu.Count - 1
                            Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Obj_" & Obj.ToString & "_DropDownMenuItem_" & Button.ToString & "_TextMenu_" & text.ToString & "=" & .Oggetto(Obj).ItemMenuTendina(Button).TextMenu(text))
                        Next
                    Next
                Next

                ' Page buttons are written after all objects, with the same key format and the
                ' same conditional rules as in the text branch. Both display modes therefore
                ' produce identical _Tasto_ lines for a button.
                For Each Item In .Pulsanti
                    If Item.Macro(0) <> "MAC_NULL" Then
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_Macro_P=" & Item.Macro(0))
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_PaginaDATA_P=" & Item.PaginaDATA(0))
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_ValoreBit_P=" & Item.ValoreBit(0))
                    End If
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_IndPLC_P=" & Item.IndPLC(0))
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_PortaCOM_P=" & Item.PortaCOM(0))

                    ' The release side again writes the macro group only when index 1 is not
                    ' MAC_NULL, while IndPLC and PortaCOM below are always written.
                    If Item.Macro(1) <> "MAC_NULL" Then
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_Macro_R=" & Item.Macro(1))
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_PaginaDATA_R=" & Item.PaginaDATA(1))
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_ValoreBit_R=" & Item.ValoreBit(1))
                    End If
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_IndPLC_R=" & Item.IndPLC(1))
                    Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_PortaCOM_R=" & Item.PortaCOM(1))
                    ' As in the text branch, a False StatoLed or Trasparente writes nothing.
                    If Item.StatoLed = True Then
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_StatoLed=" & Item.StatoLed)
                    End If
                    If Item.Trasparente = True Then
                        Variabili_Costanti.FileWriter.WriteLine("Pag_" & .IdPagina & "_Tasto_" & Item.Nome & "_Trasparente=" & Item.Trasparente)
                    End If
                Next
            End With
        End If

    End Sub

End Module
