' Writes alarm and network definitions as INI-style text, with a "[Section]" header followed by
' "Key=Value" lines, through the shared FileWriter. Neither routine opens, flushes or closes the
' writer, so the caller must have it open before calling and close it afterwards. SalvaAllarme
' chooses a text or a graphical layout from Terminale.Display. SalvaNetwork writes one network,
' keyed by its zero-padded position, and skips blank comment rows, empty cells and empty data
' slots. Option Compare Text makes string comparisons such as the display check ignore case.
Option Compare Text

Imports System.Net.Sockets
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Drawing.Drawing2D

Partial Module Funzioni_Programma

    ''' <summary>
    ''' TmpIdAlr only selects the alarm from AllarmeText or AllarmeGraph, while every header and key
    ''' is built from the stored IdAllarme. The blank first line separates this section from
    ''' whatever was written before it.
    ''' </summary>
    Public Sub SalvaAllarme(ByVal TmpIdAlr As Integer)
        FileWriter.WriteLine(String.Empty)
        Dim i As Integer
        Dim x As Integer
        ' A "TEXT" display saves only the name, the visibility flag and the texts; any other value
        ' writes the full graphical layout with its colours and objects.
        If Terminale.Display.ToUpper = "TEXT" Then
            Dim Alr As StrutturaAllarmeText = AllarmeText(TmpIdAlr)
            FileWriter.WriteLine("[Allarme_" & Alr.IdAllarme & "]")
            FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_NomeAllarme=" & Alr.NomeAllarme)
            FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_ViewAllarme=" & Alr.ViewAllarme)
            ' Every text entry reuses the same key, so the entry key k travels in the value before
            ' a colon; for example k=2 with text "Pump" on alarm 7 gives "Alr_7_Testo=2:Pump".
            For Each k As Integer In Alr.Testo.Keys
                FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Testo=" & k & ":" & Alr.Testo(k))
            Next
        Else
            Dim Alr As StrutturaAllarmeGrafico = AllarmeGraph(TmpIdAlr)
            FileWriter.WriteLine("[Allarme_" & Alr.IdAllarme & "]")
            FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_NomeAllarme=" & Alr.NomeAllarme)
            ' Colours are stored as signed ARGB integers from ToArgb; for example opaque white is
            ' written as -1.
            FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_ColoreSfondo=" & Alr.ColoreSfondo.ToArgb)
            FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_ColoreScritta=" & Alr.ColoreScritta.ToArgb)
            FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_ColoreCornice=" & Alr.ColoreCornice.ToArgb)
            FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_ColoreSfondoScritta=" & Alr.ColoreSfondoScritta.ToArgb)
            FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_ColoreGriglia=" & Alr.ColoreGriglia.ToArgb)
            ' Objects are numbered by their position i in the list, from 0 to Count-1, not by
            ' IdObj, which is saved as a separate key. An empty list writes no object keys at all.
            For i = 0 To Alr.Oggetto.Count - 1
                'Salvataggio Proprietà degli Oggetti
                FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_IdObj=" & Alr.Oggetto(i).IdObj)
                FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_Tipo=" & Alr.Oggetto(i).Tipo)
                FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_Modo=" & Alr.Oggetto(i).Modo)
                FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_X=" & Alr.Oggetto(i).X)
                FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_Y=" & Alr.Oggetto(i).Y)
                FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_Width=" & Alr.Oggetto(i).Width)
                FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_Height=" & Alr.Oggetto(i).Height)
                ' Only types 4 and 5 write Spicchio lines, one for each element x of Spicchi,
                ' using the element's default string form.
                If Alr.Oggetto(i).Tipo = 4 Or Alr.Oggetto(i).Tipo = 5 Then 'Se Oggetto BarGraph
                    For x = 0 To Alr.Oggetto(i).Spicchi.Count - 1
                        FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_Spicchio_" & x.ToString & "=" & Alr.Oggetto(i).Spicchi(x))
                    Next
                End If
                FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_Spessore=" & Alr.Oggetto(i).Spessore)
                ' On displays without DisplayColori, the colour and font keys are omitted entirely
                ' rather than written with default values; the same rule applies to each text
                ' entry below.
                If Terminale.DisplayColori = True Then
                    FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_ForeColor=" & Alr.Oggetto(i).ForeColor.ToArgb)
                    FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_BackColor=" & Alr.Oggetto(i).BackColor.ToArgb)
                    FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_BoxColor=" & Alr.Oggetto(i).BoxColor.ToArgb)
                    FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_GraphColor=" & Alr.Oggetto(i).GraphColor.ToArgb)
                    FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_Font=" & Alr.Oggetto(i).FontText)
                End If
                FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_IdVar=" & Alr.Oggetto(i).IdVar)
                FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_DimCarattere=" & Alr.Oggetto(i).DimCarattere)
                FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_FormaCursore=" & Alr.Oggetto(i).FormaCursore)
                FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_DataSavePos=" & Alr.Oggetto(i).DataSavePos)
                FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_Code=" & Alr.Oggetto(i).Code)
                ' Each object text follows the "k:value" convention used for alarm texts, giving
                ' one line per field for each key k.
                For Each k As Integer In Alr.Oggetto(i).Testo.Keys
                    FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_ObjText.Testo=" & k & ":" & Alr.Oggetto(i).Testo(k).Testo)
                    If Terminale.DisplayColori = True Then
                        FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_ObjText.ForeColor=" & k & ":" & Alr.Oggetto(i).Testo(k).ForeColor.ToArgb)
                        FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_ObjText.BackColor=" & k & ":" & Alr.Oggetto(i).Testo(k).BackColor.ToArgb)
                        FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_ObjText.FontText=" & k & ":" & Alr.Oggetto(i).Testo(k).FontText)
                    End If

                    ' Per-language position and size are written whether or not the display uses
                    ' colours.
                    FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_ObjText.X_Lang=" & k & ":" & Alr.Oggetto(i).Testo(k).X_Lang)
                    FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_ObjText.Y_Lang=" & k & ":" & Alr.Oggetto(i).Testo(k).Y_Lang)
                    FileWriter.WriteLine("Alr_" & Alr.IdAllarme & "_Obj_" & i.ToString & "_ObjText.Dim_Lang=" & k & ":" & Alr.Oggetto(i).Testo(k).Dim_Lang)

                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Every key carries Posizione padded to four digits, so position 12 gives "[Network_0012]" and
    ''' "Net_0012_Nome=". PadLeft never truncates, so a position above 9999 keeps all of its digits.
    ''' </summary>
    Public Sub SalvaNetwork(ByVal N As StrutturaNetwork)
        FileWriter.WriteLine("[Network_" & N.Posizione.ToString.PadLeft(4, "0") & "]")
        FileWriter.WriteLine("Net_" & N.Posizione.ToString.PadLeft(4, "0") & "_Nome=" & N.Nome)
        FileWriter.WriteLine("Net_" & N.Posizione.ToString.PadLeft(4, "0") & "_Titolo=" & N.Titolo)
        FileWriter.WriteLine("Net_" & N.Posizione.ToString.PadLeft(4, "0") & "_Commento=" & N.Commento)
        FileWriter.WriteLine("Net_" & N.Posizione.ToString.PadLeft(4, "0") & "_Mascherato=" & N.Mascherato)
        FileWriter.WriteLine("Net_" & N.Posizione.ToString.PadLeft(4, "0") & "_Read_Only=" & N.Read_Only)
        FileWriter.WriteLine("Net_" & N.Posizione.ToString.PadLeft(4, "0") & "_Dimensione_X=" & N.Dimensione_X)
        FileWriter.WriteLine("Net_" & N.Posizione.ToString.PadLeft(4, "0") & "_Dimensione_Y=" & N.Dimensione_Y)
        ' Reads one comment for each of the Dimensione_Y rows, so CommentiLinea must hold at least
        ' that many entries or the indexing throws.
        For q As Integer = 0 To N.Dimensione_Y - 1
            ' Removing carriage returns and line feeds keeps each comment on a single physical
            ' line, since an embedded break would start a new line in the file.
            Dim TestoLinea As String = N.CommentiLinea(q).Replace(Chr(13), String.Empty)
            TestoLinea = TestoLinea.Replace(Chr(13) & Chr(10), String.Empty)
            TestoLinea = TestoLinea.Replace(Chr(10), String.Empty)
            ' Rows that are blank after stripping get no key, so only commented rows appear; for
            ' example row 3 becomes "Net_0012_CLine_0003=text".
            If TestoLinea <> String.Empty Then
                FileWriter.WriteLine("Net_" & N.Posizione.ToString.PadLeft(4, "0") & "_CLine_" & q.ToString.PadLeft(4, "0") & "=" & TestoLinea)
            End If
        Next
        ' Componenti is a nested list indexed by q and then p, and each cell's key joins both
        ' indices as "_C_qqqq;pppp_".
        For q As Integer = 0 To N.Componenti.Count - 1
            For p As Integer = 0 To N.Componenti(q).Count - 1
                ' Cells with BitMap 0 or 1 are treated as empty and produce no keys at all.
                If N.Componenti(q)(p).BitMap > 1 Then
                    FileWriter.WriteLine("Net_" & N.Posizione.ToString.PadLeft(4, "0") & "_C_" & q.ToString.PadLeft(4, "0") & ";" & p.ToString.PadLeft(4, "0") & "_BitMap=" & N.Componenti(q)(p).BitMap)
                    FileWriter.WriteLine("Net_" & N.Posizione.ToString.PadLeft(4, "0") & "_C_" & q.ToString.PadLeft(4, "0") & ";" & p.ToString.PadLeft(4, "0") & "_Commento=" & N.Componenti(q)(p).Commento)
                    ' Each cell has four data slots, 0 to 3. A slot whose Data string is empty is
                    ' skipped together with its DecHex, ConSegno and Puntatore values; for example
                    ' an empty Data(2) omits all four slot-2 keys.
                    For z As Integer = 0 To 3
                        If N.Componenti(q)(p).Data(z) <> String.Empty Then
                            FileWriter.WriteLine("Net_" & N.Posizione.ToString.PadLeft(4, "0") & "_C_" & q.ToString.PadLeft(4, "0") & ";" & p.ToString.PadLeft(4, "0") & "_Data(" & z.ToString & ")=" & N.Componenti(q)(p).Data(z))
                            FileWriter.WriteLine("Net_" & N.Posizione.ToString.PadLeft(4, "0") & "_C_" & q.ToString.PadLeft(4, "0") & ";" & p.ToString.PadLeft(4, "0") & "_DecHex(" & z.ToString & ")=" & N.Componenti(q)(p).DecHex(z))
                            FileWriter.WriteLine("Net_" & N.Posizione.ToString.PadLeft(4, "0") & "_C_" & q.ToString.PadLeft(4, "0") & ";" & p.ToString.PadLeft(4, "0") & "_ConSegno(" & z.ToString & ")=" & N.Componenti(q)(p).ConSegno(z))
                            FileWriter.WriteLine("Net_" & N.Posizione.ToString.PadLeft(4, "0") & "_C_" & q.ToString.PadLeft(4, "0") & ";" & p.ToString.PadLeft(4, "0") & "_Puntatore(" & z.ToString & ")=" & N.Componenti(q)(p).Puntatore(z))
                        End If
                    Next
                    ' These fields are written for every saved cell, whether or not any data slot
                    ' was filled.
                    FileWriter.WriteLine("Net_" & N.Posizione.ToString.PadLeft(4, "0") & "_C_" & q.ToString.PadLeft(4, "0") & ";" & p.ToString.PadLeft(4, "0") & "_Fronte=" & N.Componenti(q)(p).Fronte)
                    FileWriter.WriteLine("Net_" & N.Posizione.ToString.PadLeft(4, "0") & "_C_" & q.ToString.PadLeft(4, "0") & ";" & p.ToString.PadLeft(4, "0") & "_Incondizionato=" & N.Componenti(q)(p).Incondizionato)
                    FileWriter.WriteLine("Net_" & N.Posizione.ToString.PadLeft(4, "0") & "_C_" & q.ToString.PadLeft(4, "0") & ";" & p.ToString.PadLeft(4, "0") & "_Indirizzo=" & N.Componenti(q)(p).Indirizzo)
                    FileWriter.WriteLine("Net_" & N.Posizione.ToString.PadLeft(4, "0") & "_C_" & q.ToString.PadLeft(4, "0") & ";" & p.ToString.PadLeft(4, "0") & "_Mascherato=" & N.Componenti(q)(p).Mascherato)
                    FileWriter.WriteLine("Net_" & N.Posizione.ToString.PadLeft(4, "0") & "_C_" & q.ToString.PadLeft(4, "0") & ";" & p.ToString.PadLeft(4, "0") & "_Strumento=" & N.Componenti(q)(p).Strumento)
                    FileWriter.WriteLine("Net_" & N.Posizione.ToString.PadLeft(4, "0") & "_C_" & q.ToString.PadLeft(4, "0") & ";" & p.ToString.PadLeft(4, "0") & "_CasellaFunzione=" & N.Componenti(q)(p).CasellaFunzione)
                End If
            Next
        Next
    End Sub


End Module
