' Loads alarm definitions from a settings file one line at a time and lets the user pick an
' instruction-list file. ApriAllarme reads the alarm index from each line into the module-level Id
' and uses key substrings to route the value into the text-alarm table or into the graphic-alarm
' table and its object list. Graphic-object property lines always go to the most recently created
' object, so an object's _IdObj line must come before its other lines. ApriFileListaIstruzioni
' copies the chosen file to a fixed working name.
Option Compare Text

Imports System.IO
Imports System.Math

Partial Module Funzioni_Programma

    ''' <summary>
    ''' FileLine holds the whole line, since some keys are matched with their = sign. The alarm
    ''' index is the text from position 4 up to the next underscore, so four prefix characters
    ''' followed by "12_Testo" give Id 12. Because branches are chosen with Contains, a key that is
    ''' a substring of another key must be tested after it.
    ''' </summary>
    Public Sub ApriAllarme(FileLine As String, Valore As String, FlgAddAlarm As Boolean)
        Dim i1 As Integer
        Dim j1 As Integer
        Dim k1 As Integer
        Dim OldId As Integer

        ' legge indice dell allarme
        Id = Convert.ToInt32(FileLine.Substring(4, FileLine.IndexOf("_", 4) - 4))

        ' A name line starts an alarm. Unless the caller is adding, the existing alarm at Id is
        ' deleted first, and the name goes to the text or graphic table according to the terminal
        ' display type.
        If FileLine.Contains("_NomeAllarme") Then
            ' add di un nuovo allarme, va creato un nuovo e spostati di una posizione gli altri verso l' alto
            If FlgAddAlarm = False Then MDIMain.EseguiCancellazioneAllarme(Id)
            AggiungiAllarme(Id)

            If Terminale.Display.ToUpper = "TEXT" Then
                AllarmeText(Id).NomeAllarme = Valore
            Else
                AllarmeGraph(Id).NomeAllarme = Valore
            End If
        ElseIf FileLine.Contains("_ViewAllarme") Then
            ' Only text alarms store this flag; on a graphic display the line is ignored.
            If Terminale.Display.ToUpper = "TEXT" Then
                AllarmeText(Id).ViewAllarme = Check_True(Valore)
            End If
        ElseIf FileLine.Contains("_Testo") Then
            ' Valore has the form "index:text", so "2:Hi" stores "Hi" in Testo(2).
            i1 = Convert.ToInt32(Valore.Substring(0, Valore.IndexOf(":")))
            AllarmeText(Id).Testo(i1) = Valore.Substring(Valore.IndexOf(":") + 1)
            ' The text is padded with spaces to fill the whole screen: with 20 columns and 4 rows,
            ' "Hi" becomes 80 characters. Longer text is kept as it is.
            If AllarmeText(Id).Testo(i1).Length < (Terminale.NumCols * Terminale.NumRows) Then
                AllarmeText(Id).Testo(i1) = AllarmeText(Id).Testo(i1).PadRight(Terminale.NumCols * Terminale.NumRows, " "c)
            End If
        ElseIf FileLine.Contains("_ColoreScritta") Then
            ' Colours arrive as integer ARGB values in text form, and the string is converted
            ' implicitly for Color.FromArgb.
            AllarmeGraph(Id).ColoreScritta = Color.FromArgb(Valore)
        ElseIf FileLine.Contains("_ColoreCornice") Then
            AllarmeGraph(Id).ColoreCornice = Color.FromArgb(Valore)
        ElseIf FileLine.Contains("_ColoreSfondoScritta") Then
            ' This test must stay before the _ColoreSfondo one, because a _ColoreSfondoScritta key
            ' also contains _ColoreSfondo and would be caught there.
            AllarmeGraph(Id).ColoreSfondoScritta = Color.FromArgb(Valore)
        ElseIf FileLine.Contains("_ColoreSfondo") Then
            AllarmeGraph(Id).ColoreSfondo = Color.FromArgb(Valore)
        ElseIf FileLine.Contains("_ColoreGriglia") Then
            AllarmeGraph(Id).ColoreGriglia = Color.FromArgb(Valore)
        ElseIf FileLine.Contains("_Obj_") Then                      ' oggetti se allarme e' di tipo Grafico
            ' If no _IdObj line has come yet for this alarm, the index is -1 and there is no
            ' object to receive the value.
            OldId = AllarmeGraph(Id).Oggetto.Count - 1

            If FileLine.Contains("_IdObj") Then                 ' new object
                AllarmeGraph(Id).Oggetto.Add(New StrutturaOggetto)
                ' IdObj is kept equal to the object's position: with two objects already present,
                ' the new one is at index 2, so a file value of 5 becomes 2.
                If CInt(Valore) <> AllarmeGraph(Id).Oggetto.Count - 1 Then
                    ' errore di file non coerente, forza il numero dell oggetto con quello nuovo creato
                    AllarmeGraph(Id).Oggetto(AllarmeGraph(Id).Oggetto.Count - 1).IdObj = AllarmeGraph(Id).Oggetto.Count - 1
                Else
                    AllarmeGraph(Id).Oggetto(AllarmeGraph(Id).Oggetto.Count - 1).IdObj = Valore
                End If
            ElseIf FileLine.Contains("_Tipo") Then
                AllarmeGraph(Id).Oggetto(OldId).Tipo = Valore
            ElseIf FileLine.Contains("_Modo") Then
                AllarmeGraph(Id).Oggetto(OldId).Modo = Valore
            ElseIf FileLine.Contains("_X=") Then
                AllarmeGraph(Id).Oggetto(OldId).X = Valore
            ElseIf FileLine.Contains("_Y=") Then
                AllarmeGraph(Id).Oggetto(OldId).Y = Valore
            ElseIf FileLine.Contains("_Width") Then
                AllarmeGraph(Id).Oggetto(OldId).Width = Valore
            ElseIf FileLine.Contains("_Height") Then
                AllarmeGraph(Id).Oggetto(OldId).Height = Valore
            ElseIf FileLine.Contains("_Spicchio_") Then
                ' The segment index is the single digit just before the = sign, so
                ' "_Spicchio_3=True" sets Spicchi(3). Only indices 0 to 9 can be written this way.
                j1 = Convert.ToInt32(FileLine.Substring(FileLine.IndexOf("=") - 1, 1))
                AllarmeGraph(Id).Oggetto(OldId).Spicchi(j1) = Check_True(Valore)
            ElseIf FileLine.Contains("_Spessore") Then
                AllarmeGraph(Id).Oggetto(OldId).Spessore = Valore
            ElseIf FileLine.Contains("_ForeColor") Then
                AllarmeGraph(Id).Oggetto(OldId).ForeColor = Color.FromArgb(Valore)
            ElseIf FileLine.Contains("_BackColor") Then
                AllarmeGraph(Id).Oggetto(OldId).BackColor = Color.FromArgb(Valore)
            ElseIf FileLine.Contains("_BoxColor") Then
                AllarmeGraph(Id).Oggetto(OldId).BoxColor = Color.FromArgb(Valore)
            ElseIf FileLine.Contains("_GraphColor") Then
                AllarmeGraph(Id).Oggetto(OldId).GraphColor = Color.FromArgb(Valore)
            ElseIf FileLine.Contains("_Font") Then
                AllarmeGraph(Id).Oggetto(OldId).FontText = Valore
            ElseIf FileLine.Contains("_IdVar") Then
                AllarmeGraph(Id).Oggetto(OldId).IdVar = Valore
            ElseIf FileLine.Contains("_DimCarattere") Then
                AllarmeGraph(Id).Oggetto(OldId).DimCarattere = Valore
            ElseIf FileLine.Contains("_FormaCursore") Then
                AllarmeGraph(Id).Oggetto(OldId).FormaCursore = Valore
            ElseIf FileLine.Contains("_DataSavePos") Then
                AllarmeGraph(Id).Oggetto(OldId).DataSavePos = Valore
            ElseIf FileLine.Contains("_Code") Then
                AllarmeGraph(Id).Oggetto(OldId).Code = Valore
            Else
                If FileLine.Contains("_ObjText") Then                    ' solo se riguarda il Qtext che necessita il numero delle istanze
                    k1 = Convert.ToInt32(Valore.Substring(0, Valore.IndexOf(":")))

                    If FileLine.Contains(".Testo") Then
                        ' A .Testo line creates the entry under the current count, so it must come
                        ' before the colour, font and position lines for the same index.
                        AllarmeGraph(Id).Oggetto(OldId).Testo.Add(AllarmeGraph(Id).Oggetto(OldId).Testo.Count, New StrutturaTestoGraph)
                        AllarmeGraph(Id).Oggetto(OldId).Testo(k1).Testo = Valore.Substring(Valore.IndexOf(":") + 1)
                        ' The entry's position starts from the object's X and Y, so those lines
                        ' must be read earlier; later .X_Lang and .Y_Lang lines override it.
                        AllarmeGraph(Id).Oggetto(OldId).Testo(k1).X_Lang = AllarmeGraph(Id).Oggetto(OldId).X
                        AllarmeGraph(Id).Oggetto(OldId).Testo(k1).Y_Lang = AllarmeGraph(Id).Oggetto(OldId).Y
                    ElseIf FileLine.Contains(".ForeColor") Then
                        AllarmeGraph(Id).Oggetto(OldId).Testo(k1).ForeColor = Color.FromArgb(Valore.Substring(Valore.IndexOf(":") + 1))
                    ElseIf FileLine.Contains(".BackColor") Then
                        AllarmeGraph(Id).Oggetto(OldId).Testo(k1).BackColor = Color.FromArgb(Valore.Substring(Valore.IndexOf(":") + 1))
                    ElseIf FileLine.Contains(".FontText") Then
                        AllarmeGraph(Id).Oggetto(OldId).Testo(k1).FontText = Valore.Substring(Valore.IndexOf(":") + 1)
                    ElseIf FileLine.Contains(".X_Lang") Then
                        AllarmeGraph(Id).Oggetto(OldId).Testo(k1).X_Lang = Valore.Substring(Valore.IndexOf(":") + 1)
                    ElseIf FileLine.Contains(".Y_Lang") Then
                        AllarmeGraph(Id).Oggetto(OldId).Testo(k1).Y_Lang = Valore.Substring(Valore.IndexOf(":") + 1)
                    ElseIf FileLine.Contains(".Dim_Lang") Then
                        AllarmeGraph(Id).Oggetto(OldId).Testo(k1).Dim_Lang = Valore.Substring(Valore.IndexOf(":") + 1)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when a file was chosen, exists and was copied; otherwise it returns False.
    ''' </summary>
    Public Function ApriFileListaIstruzioni() As Boolean
        Dim myStream As Stream = Nothing
        Using openFileDialog1 As New OpenFileDialog()
        Dim nomefile As String

        openFileDialog1.InitialDirectory = If(My.Settings.NomeFileLista = String.Empty, String.Empty, Path.GetDirectoryName(My.Settings.NomeFileLista))
        openFileDialog1.Filter = ResourcesLang(604) + " (*.txt)|*.txt|" + ResourcesLang(605) + " (*.plc)|*.plc|" + ResourcesLang(768) + " (*.*)|*.*"
        ' The .plc filter is preselected when the last file had that extension; otherwise the .txt
        ' filter is used.
        openFileDialog1.FilterIndex = If(My.Settings.NomeFileLista.ToUpper.EndsWith(".PLC"), 2, 1)
        openFileDialog1.RestoreDirectory = False

        If openFileDialog1.ShowDialog() = DialogResult.OK Then
            ' The choice is saved before the existence check, so it is remembered even when False
            ' is returned.
            My.Settings.NomeFileLista = openFileDialog1.FileName
            My.Settings.Save()

            nomefile = openFileDialog1.FileName
            If Not File.Exists(nomefile) Or nomefile = String.Empty Then Return False
            ' Any previous TmpIstructionList.txt in the Resources folder of WorkDirectory is
            ' overwritten.
            File.Copy(nomefile, WorkDirectory + "\Resources\" + "TmpIstructionList.txt", True)

            Return True
        End If
        End Using

        ' Reached when the dialog is closed without OK.
        Return False
    End Function

End Module
