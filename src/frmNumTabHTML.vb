Option Compare Text

Imports System.IO
Imports System.Drawing.Imaging
''' <summary>
''' Dialog that chooses how many HTML tables to publish (one to eight), opens the editor for each
''' table, and writes the static pages, images and 404 page into WorkDirectory\Html\fs. It shares
''' state with the rest of the program through globals such as NumTabHtml, Id_TabHtml, FileWriter
''' and the indexed HTML_* values rather than through fields of its own.
''' </summary>
Public Class frmNumTabHTML

    ' -------------------
    ' Bottone di uscita
    ' -------------------
    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEsci.Click
        ' Escape and the exit button both store the current selection in NumTabHtml, so the chosen
        ' count is kept even when no pages are generated. The stored value is the zero-based combo
        ' index, which is one less than the number of tables shown.
        NumTabHtml = cmbNumTabelle.SelectedIndex
        Me.Close()
    End Sub

    ' -------------------
    ' Bottone OK
    ' -------------------
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCrea.Click
        ' Generation starts only after the user confirms. Answering No leaves NumTabHtml unchanged
        ' and writes nothing.
        If MessageBox.Show(ResourcesLang(1223), ResourcesLang(1220), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' NumTabHtml must be set before CreaPaginaHTML runs. The generator reads it for the
            ' loop bound, for the wrap-around links and to choose between the single-table and
            ' multiple-table layouts.
            NumTabHtml = cmbNumTabelle.SelectedIndex

            ' CreaPaginaHTML shows its own success or error message, so nothing else is done here.
            CreaPaginaHTML()
        End If
    End Sub

    ' Creazione della pagina HTML
    Private Sub CreaPaginaHTML()
        Dim SavePath As String
        Dim Id_NomeFileHTML As Integer
        Dim NomeFileHTML As String
        Dim Id_PaginaPrec As Integer
        Dim Id_PaginaSucc As Integer
        Dim NomeFilePrec As String
        Dim NomeFileSucc As String
        Dim Id_LabOut As String
        Dim NumLabOut As Integer
        Dim Id_Indirizzo As String
        Dim IndTabella As Integer
        Dim TmpIndirizzo As String
        Dim TmpDimensione As String
        Dim NumTot As Integer

        ' FileWriter is a shared stream that CreaFile404 and CreaFileIndexPassword also use.
        ' Starting from Nothing lets the Finally block tell whether a page stream is still open.
        FileWriter = Nothing    ' Pulizia Stream

        ' Any exception from emptying, copying, drawing or writing ends the whole run. Pages
        ' already written stay on disk, later ones are not produced, and the success message is
        ' skipped.
        Try
            ' All output goes to fixed subfolders of WorkDirectory. Both SavePath and
            ' SavePath\images must already exist, because DirectoryInfo.GetFiles throws for a
            ' missing folder.
            SavePath = WorkDirectory & "\Html\fs"

            ' Svuotamento directory che conterrà la paginata Web
            SvuotaDir(SavePath & "\images")
            ' The images folder is emptied first, then the top-level files of fs. GetFiles is not
            ' recursive, so the images subfolder itself survives. Emptying matters because the on,
            ' off and favicon copies below do not allow overwriting and would throw on an existing
            ' file.
            SvuotaDir(SavePath)

            ' Cretatura pagina 404
            CreaFile404()

            ' Copia i due file da sostituire nelle pagine HTML
            File.Copy(WorkDirectory & "\Html\Orig\on.png", SavePath & "\images\on.png")
            ' CreaFile404 has already run and used the shared FileWriter. It reports its own
            ' errors, so a failed 404 page stops neither these copies nor the page loop. Every
            ' generated page uses on.png and off.png as its two indicator images.
            File.Copy(WorkDirectory & "\Html\Orig\off.png", SavePath & "\images\off.png")

            ' Preparazione bandiera favicon.ico
            File.Copy(WorkDirectory & "\Html\Orig\favicon.ico", SavePath & "\images\favicon.ico")

            ' Creazione pagine HTML singole delle diverse tabelle definite
            NumTot = NumTabHtml
            ' NumTabHtml is zero-based, so the loop writes NumTabHtml + 1 pages. For example, a
            ' value of 2 produces tables 0, 1 and 2, named from index, page_1 and page_2.
            For Id_NomeFileHTML = 0 To NumTot
                ' Id_TabHtml is the shared current-table index. CreaFileIndexPassword reads it
                ' instead of taking a parameter, so it must be set before that call. It keeps the
                ' last table's value after the loop ends.
                Id_TabHtml = Id_NomeFileHTML    ' serve per interpretare correttamente le funzioni

                ' Preparazione logo
                If HTML_Logo(Id_TabHtml) Is Nothing OrElse HTML_Logo(Id_TabHtml) = String.Empty Then
                    ' Each table gets its own logo_N.jpg. The page header refers to it, and for
                    ' table 0 so does 404.html, which was written before this file exists.
                    File.Copy(WorkDirectory & "\Html\Orig\logo.jpg", SavePath & "\images\logo_" & Id_TabHtml.ToString & ".jpg", True)
                Else
                    ' DisegnaLogo renders the stored logo description into
                    ' PicLogo.BackgroundImage. The next statement saves that image as JPEG, so the
                    ' control is the hand-off between the two steps.
                    DisegnaLogo(HTML_Logo(Id_TabHtml))

                    ' Salvataggio immagine in JPG
                    PicLogo.BackgroundImage.Save(SavePath & "\images\logo_" & Id_TabHtml.ToString & ".jpg", ImageFormat.Jpeg)
                End If

                ' Nome della pagina HTML generata
                NomeFileHTML = If(Id_TabHtml = 0, "index", "page_" & Id_TabHtml)

                ' Se è presente la password allora va inserita nel nome del file e deve essere rimpiazzata l'index
                If HTML_ENA_Pass(Id_TabHtml) Then
                    ' Preparazione icona password
                    File.Copy(WorkDirectory & "\Html\Orig\password.png", SavePath & "\images\password_" & Id_TabHtml.ToString & ".png", True)

                    ' Crea la pagina Index in modo che richiama la password
                    CreaFileIndexPassword()

                    ' La pagina Index non la creo subito ma vado a comporla
                    FileWriter = New StreamWriter(SavePath & "\" & NomeFileHTML & HTML_Password(Id_TabHtml).Replace(" ", "_") & ".html")
                Else
                    ' La pagina Index non la creo subito ma vado a comporla
                    FileWriter = New StreamWriter(SavePath & "\" & NomeFileHTML & ".html")
                End If

                ' A table with a password has two files. CreaFileIndexPassword has written the
                ' plain name (index.html or page_N.html) as a prompt page. This stream holds the
                ' real page under the plain name followed by the password with spaces turned into
                ' underscores; for example, password "my key" on table 1 gives page_1my_key.html.
                ' The prompt must be written before this stream opens, because
                ' CreaFileIndexPassword reuses FileWriter and leaves it set to Nothing.
                FileWriter.WriteLine("<html>")

                FileWriter.WriteLine("<head>")

                FileWriter.WriteLine("<title>" & HTML_Titolo(Id_TabHtml) & "</title>")

                FileWriter.WriteLine("<meta http-equiv=""Content-Type"" content=""text/html; charset=iso-8859-1"">")
                FileWriter.WriteLine("<meta name=""GENERATOR"" content=""Microsoft FrontPage 3.0"">")
                ' The refresh target is rebuilt with the same suffix rule, so it names the file
                ' being written and the page reloads itself every HTML_Refresh seconds.
                FileWriter.WriteLine("<meta http-equiv=""refresh"" content=""" & HTML_Refresh(Id_TabHtml) & "; url=" & NomeFileHTML & If(HTML_ENA_Pass(Id_TabHtml), HTML_Password(Id_TabHtml).Replace(" ", "_"), "") & ".html"">")

                FileWriter.WriteLine("<link rel=""shortcut icon"" href=""images/favicon.ico"">")

                FileWriter.WriteLine("")
                FileWriter.WriteLine("<style type=""text/css"">")
                FileWriter.WriteLine(".numbers {")
                FileWriter.WriteLine("    text-align: center;")
                FileWriter.WriteLine("    font-family: " & HTML_Font(Id_TabHtml) & ";")
                FileWriter.WriteLine("    font-size: 16px;")
                FileWriter.WriteLine("    font-weight: bold;   /* options are normal, bold, bolder, lighter               */")
                FileWriter.WriteLine("    font-style: normal;  /* options are normal or italic                            */")
                ' Colors become CSS hex by dropping the first two digits of Hex(ToArgb), which are
                ' the alpha byte. Opaque red gives FFFF0000 and then FF0000. This requires an
                ' alpha of at least &H10, so that Hex returns eight digits.
                FileWriter.WriteLine("    color: #" & Hex(HTML_ForeColor_Valori(Id_TabHtml).ToArgb).Substring(2).ToUpper & ";      /* change color using the hexadecimal color codes for HTML */")
                FileWriter.WriteLine("}")
                FileWriter.WriteLine(".title {        /* the styles below will affect the title under the numbers, i.e., 'Days', 'Hours', etc. */")
                FileWriter.WriteLine("    text-align: center;")
                FileWriter.WriteLine("    font-family: " & HTML_Font(Id_TabHtml) & ";")
                FileWriter.WriteLine("    font-size: 24px;")
                FileWriter.WriteLine("    font-weight: bold;   /* options are normal, bold, bolder, lighter               */")
                FileWriter.WriteLine("    color: #" & Hex(HTML_ForeColor_Titoli(Id_TabHtml).ToArgb).Substring(2).ToUpper & ";      /* change color using the hexadecimal color codes for HTML */")
                FileWriter.WriteLine("}")
                FileWriter.WriteLine("#table {")
                FileWriter.WriteLine("    border-style: ridge;")
                FileWriter.WriteLine("    border-width: 3px;")
                FileWriter.WriteLine("    border-color: #666666;      /* change color using the hexadecimal color codes for HTML */")
                ' The same table background value is also written below as the body bgcolor and as
                ' the Valori table bgcolor, so all three match.
                FileWriter.WriteLine("    background-color: #" & Hex(HTML_BackColor_Tabella(Id_TabHtml).ToArgb).Substring(2).ToUpper & ";  /* change color using the hexadecimal color codes for HTML */")
                FileWriter.WriteLine("}")
                FileWriter.WriteLine("</style>")

                FileWriter.WriteLine("</head>")

                FileWriter.WriteLine("")
                FileWriter.WriteLine("<body bgcolor=#" & Hex(HTML_BackColor_Tabella(Id_TabHtml).ToArgb).Substring(2).ToUpper & " onload=""changeImage()"">")
                FileWriter.WriteLine("<div id=""Tabella"" align=""center""><center>")

                ' First pass over the table's entries: one hidden label per bit entry, numbered
                ' 000, 001 and so on in list order. The image IDs in the second pass and the
                ' script variables in the third pass are numbered the same way, so all three loops
                ' must select and order bit entries identically.
                NumLabOut = 0
                ' Creazione tabella per lo stato dei bit
                For IndTabella = 0 To ElencoTabelleHTML(Id_TabHtml).Count - 1
                    ' Bit entries are recognized only by these exact padded strings. Option
                    ' Compare Text makes the match case-insensitive, but the spaces must agree.
                    If ElencoTabelleHTML(Id_TabHtml).Item(IndTabella).Dimensione = "  1 BIT  " OrElse ElencoTabelleHTML(Id_TabHtml).Item(IndTabella).Dimensione = "1 BIT ON " Then
                        ' Formo l'ID della label
                        Id_LabOut = NumLabOut.ToString.PadLeft(3, "0"c)

                        ' Formo l'indirizzo della variabile
                        Id_Indirizzo = Hex(ElencoTabelleHTML(Id_TabHtml).Item(IndTabella).Indirizzo.Substring(5)).PadLeft(4, "0"c) & "01"

                        ' The characters of Indirizzo from position 5 onward must parse as a
                        ' number. Hex converts that number, PadLeft fills it to four digits and 01
                        ' is appended, so a numeric part of 100 gives 006401. The generated script
                        ' later reads this label's innerHTML to choose the indicator image.
                        FileWriter.WriteLine("<label id=""labelout" & Id_LabOut & """ style=""display:none;""><!--#d" & Id_Indirizzo & "--></label>")

                        NumLabOut += 1
                    End If
                Next

                ' Header table: the logo on the left, title and subtitle in the middle, and four
                ' free-text lines from HTML_Righe on the right.
                FileWriter.WriteLine("<table id=""table"" border=""1"" cellspacing=""1"" width=""100%"">")
                FileWriter.WriteLine("  <tr>")
                FileWriter.WriteLine("    <td width=""33%""><p align=""center"">")
                ' The logo is always displayed at 207×77, whatever size DisegnaLogo drew the
                ' bitmap.
                FileWriter.WriteLine("      <img src=""images/logo_" & Id_TabHtml.ToString & ".jpg"" width=""207"" height=""77"" alt=""logo_" & Id_TabHtml.ToString & ".jpg (x byte)"">")
                FileWriter.WriteLine("    </td>")
                FileWriter.WriteLine("    <td width=""33%""><p align=""center"">")
                FileWriter.WriteLine("      <p class=""title"" style=""margin: auto; padding: 0px"">" & HTML_Titolo(Id_TabHtml) & "</p>")
                FileWriter.WriteLine("      <p class=""title"" style=""margin: auto; padding: 0px"">" & HTML_SottoTitolo(Id_TabHtml) & "</p>")
                If NumTabHtml > 0 Then
                    FileWriter.WriteLine("      <p class=""numbers"" style=""margin: auto; padding: 0px""><a href=""http://" & HTML_Righe(Id_TabHtml * 6 + 4) & """>" & HTML_Righe(Id_TabHtml * 6 + 4) & "</a></p>")
                End If
                FileWriter.WriteLine("    </td>")
                FileWriter.WriteLine("    <td width=""34%""><p align=""center"">")
                FileWriter.WriteLine("      <p class=""numbers"" style=""margin: auto; padding: 0px"">" & HTML_Righe(Id_TabHtml * 6 + 0) & "</p>")
                FileWriter.WriteLine("      <p class=""numbers"" style=""margin: auto; padding: 0px"">" & HTML_Righe(Id_TabHtml * 6 + 1) & "</p>")
                FileWriter.WriteLine("      <p class=""numbers"" style=""margin: auto; padding: 0px"">" & HTML_Righe(Id_TabHtml * 6 + 2) & "</p>")
                FileWriter.WriteLine("      <p class=""numbers"" style=""margin: auto; padding: 0px"">" & HTML_Righe(Id_TabHtml * 6 + 3) & "</p>")
                FileWriter.WriteLine("    </td>")
                FileWriter.WriteLine("  </tr>")
                FileWriter.WriteLine("</table>")

                FileWriter.WriteLine("")
                ' Valori is the table the generated script finds by ID. changeImage overwrites
                ' part of its first row, the navigation row, with the date and time.
                FileWriter.WriteLine("<table id=""Valori"" border=""1"" cellspacing=""1"" width=""100%"" bordercolor=""#666666"" bgcolor=""#" & Hex(HTML_BackColor_Tabella(Id_TabHtml).ToArgb).Substring(2).ToUpper & """>")
                FileWriter.WriteLine("  <tr height=""32"">")
                If NumTabHtml > 0 Then
                    ' The previous and next links wrap around. With NumTabHtml = 2, index.html
                    ' links back to page_2 and page_2 links forward to index. The links use the
                    ' plain file name, so for a password-protected neighbour they open its prompt
                    ' page rather than the protected page.
                    Id_PaginaPrec = If(Id_TabHtml = 0, NumTabHtml, Id_TabHtml - 1)
                    NomeFilePrec = If(Id_PaginaPrec = 0, "index", "page_" & Id_PaginaPrec)
                    FileWriter.WriteLine("    <td width=""33%"" align=""center"" class=""numbers""><div class=""numbers"" ><a href=""" & NomeFilePrec & ".html""><< " & HTML_Titolo(Id_PaginaPrec) & "</a></div></td>")
                    ' The script later replaces this middle cell's content, because it writes the
                    ' date and time to cells[1] of row 0.
                    FileWriter.WriteLine("    <td width=""34%"" align=""center"" class=""numbers""><div class=""numbers"" ><a href=""http://" & HTML_Righe(Id_TabHtml * 6 + 4) & """>" & HTML_Righe(Id_TabHtml * 6 + 4) & "</a></div></td>")
                    Id_PaginaSucc = If(Id_TabHtml = NumTabHtml, 0, Id_TabHtml + 1)
                    NomeFileSucc = If(Id_PaginaSucc = 0, "index", "page_" & Id_PaginaSucc)
                    FileWriter.WriteLine("    <td width=""33%"" align=""center"" class=""numbers""><div class=""numbers"" ><a href=""" & NomeFileSucc & ".html"">" & HTML_Titolo(Id_PaginaSucc) & " >></a></div></td>")
                Else
                    ' With a single table, the first two cells start empty and the script fills
                    ' them with the date and the time. The address link sits in the third cell.
                    FileWriter.WriteLine("    <td width=""33%"" align=""center"" class=""numbers""><div class=""numbers"" >&nbsp;</div></td>")
                    FileWriter.WriteLine("    <td width=""33%"" align=""center"" class=""numbers""><div class=""numbers"" >&nbsp;</div></td>")
                    FileWriter.WriteLine("    <td width=""34%"" align=""center"" class=""numbers""><div class=""numbers"" ><a href=""http://" & HTML_Righe(Id_TabHtml * 6 + 4) & """>" & HTML_Righe(Id_TabHtml * 6 + 4) & "</a></div></td>")
                End If
                FileWriter.WriteLine("  </tr>")
                FileWriter.WriteLine("  <tr height=""32"">")
                FileWriter.WriteLine("    <td width=""33%"" align=""center""><div class=""title"" >" & HTML_Titolo_Colonna1(Id_TabHtml) & "</div></td>")
                FileWriter.WriteLine("    <td width=""33%"" align=""center""><div class=""title"" >" & HTML_Titolo_Colonna2(Id_TabHtml) & "</div></td>")
                FileWriter.WriteLine("    <td width=""34%"" align=""center""><div class=""title"" >" & HTML_Titolo_Colonna3(Id_TabHtml) & "</div></td>")
                FileWriter.WriteLine("  </tr>")

                ' The second pass writes one row per entry, in list order, with the entry text in
                ' the first column. NumLabOut again counts only bit entries, so the image IDs
                ' match the labels from the first pass.
                NumLabOut = 0
                ' Creazione tabella per stampare i dati solo WRITE nella seconda colonna
                For IndTabella = 0 To ElencoTabelleHTML(Id_TabHtml).Count - 1
                    ' Formo l'indirizzo della variabile
                    TmpIndirizzo = Hex(ElencoTabelleHTML(Id_TabHtml).Item(IndTabella).Indirizzo.Substring(5)).PadLeft(4, "0"c) & If(ElencoTabelleHTML(Id_TabHtml).Item(IndTabella).Dimensione = "WORD_WIDE", "01", "02")

                    ' The value marker uses the same hex address as the labels. It ends in 01 for
                    ' WORD_WIDE entries and 02 for every other size; for example, a numeric part
                    ' of 255 on a WORD_WIDE entry gives 00FF01. The marker is written only for
                    ' non-bit rows.
                    FileWriter.WriteLine("")
                    FileWriter.WriteLine("  <tr height=""32"">")
                    FileWriter.WriteLine("    <td width=""33%"" align=""center""><div class=""numbers"" >" & ElencoTabelleHTML(Id_TabHtml).Item(IndTabella).Testo & "</div></td>")

                    ' Non-bit entries show the marker in the middle column. Bit entries show an
                    ' on/off image there instead.
                    If Not (ElencoTabelleHTML(Id_TabHtml).Item(IndTabella).Dimensione = "  1 BIT  " OrElse ElencoTabelleHTML(Id_TabHtml).Item(IndTabella).Dimensione = "1 BIT ON ") Then
                        FileWriter.WriteLine("    <td width=""33%"" align=""center"" class=""numbers"" ><!--#d" & TmpIndirizzo & "-->&nbsp;</td>")
                        FileWriter.WriteLine("    <td width=""34%"" align=""center"" valign=""middle"">")
                        ' The third-column form appears only when ENA_Write is set. Otherwise the
                        ' cell stays empty and is closed at the end of the row.
                        If ElencoTabelleHTML(Id_TabHtml).Item(IndTabella).ENA_Write Then
                            FileWriter.WriteLine("     <form name="""" action=""/data.cgi"">")
                            FileWriter.WriteLine("     <span role=""textbox"" style=""font-family: " & HTML_Font(Id_TabHtml) & ";"">")
                            ' The form sends /data.cgi a single field named D followed by the
                            ' four-digit hex address. The browser limits the input to whole
                            ' numbers from 0 to 65535.
                            FileWriter.WriteLine("     <input step=""1"" max=""65535"" min=""0"" value=""0"" name=""D" & Hex(ElencoTabelleHTML(Id_TabHtml).Item(IndTabella).Indirizzo.Substring(5)).PadLeft(4, "0"c) & """ type=""number""></span>")
                            FileWriter.WriteLine("     <input formtarget=""_self"" value=""Write"" style=""font-family: " & HTML_Font(Id_TabHtml) & ";"" type=""submit""> </form>")
                        End If
                    Else
                        ' Formo l'ID dell'immagine
                        TmpDimensione = NumLabOut.ToString.PadLeft(3, "0"c)
                        ' The image ID reuses the bit counter, so imgout000 pairs with labelout000
                        ' from the first pass.
                        FileWriter.WriteLine("    <td width=""33%"">")
                        ' Every indicator starts as off.png. changeImage runs on load and switches
                        ' each one according to its matching hidden label.
                        FileWriter.WriteLine("      <p align=""center""><img id=""imgout" & TmpDimensione & """ src=""images/off.png"" width=""32"" height=""32"">")
                        FileWriter.WriteLine("    </td>")
                        FileWriter.WriteLine("    <td width=""34%"">")
                        If ElencoTabelleHTML(Id_TabHtml).Item(IndTabella).ENA_Write Then
                            FileWriter.WriteLine("      <table width=""100%"" height=""100%"" valign=""middle"">")
                            FileWriter.WriteLine("        <tr align=""center"">")
                            FileWriter.WriteLine("          <td>")
                            ' A "  1 BIT  " entry gets two forms, which send 1 and 0. A "1 BIT ON
                            ' " entry gets a single form that can only send 1.
                            If ElencoTabelleHTML(Id_TabHtml).Item(IndTabella).Dimensione = "  1 BIT  " Then
                                FileWriter.WriteLine("            <form name="""" action=""/data.cgi"">")
                                FileWriter.WriteLine("            <p align=""center"">")
                                FileWriter.WriteLine("            <input type=""hidden"" value=""1"" name=""D" & Hex(ElencoTabelleHTML(Id_TabHtml).Item(IndTabella).Indirizzo.Substring(5)).PadLeft(4, "0"c) & """>")
                                FileWriter.WriteLine("            <input type=""submit"" value=""Turn ON "" style=""font-family: " & HTML_Font(Id_TabHtml) & ";"" onclick=""changeImage()""></form>")
                                FileWriter.WriteLine("          </td>")
                                FileWriter.WriteLine("          <td>")
                                FileWriter.WriteLine("            <form name="""" action=""/data.cgi"">")
                                FileWriter.WriteLine("            <p align=""center"">")
                                FileWriter.WriteLine("            <input type=""hidden"" value=""0"" name=""D" & Hex(ElencoTabelleHTML(Id_TabHtml).Item(IndTabella).Indirizzo.Substring(5)).PadLeft(4, "0"c) & """>")
                                FileWriter.WriteLine("            <input type=""submit"" value=""Turn OFF"" style=""font-family: " & HTML_Font(Id_TabHtml) & ";"" onclick=""changeImage()""></form>")
                            Else
                                FileWriter.WriteLine("            <form name="""" action=""/data.cgi"">")
                                FileWriter.WriteLine("            <p align=""center"">")
                                FileWriter.WriteLine("            <input type=""hidden"" value=""1"" name=""D" & Hex(ElencoTabelleHTML(Id_TabHtml).Item(IndTabella).Indirizzo.Substring(5)).PadLeft(4, "0"c) & """>")
                                FileWriter.WriteLine("            <input type=""submit"" value="" ON "" style=""font-family: " & HTML_Font(Id_TabHtml) & ";"" onclick=""changeImage()""></form>")
                            End If
                            FileWriter.WriteLine("          </td>")
                            FileWriter.WriteLine("        </tr>")
                            FileWriter.WriteLine(vbTab & "  </table>")
                        End If

                        ' Incremented only for bit entries, which keeps the imgout numbers aligned
                        ' with the labelout numbers.
                        NumLabOut += 1
                    End If

                    ' Closes the third cell opened in either branch above, then the row.
                    FileWriter.WriteLine("    </td>")
                    FileWriter.WriteLine("  </tr>")
                Next

                FileWriter.WriteLine("</table>")

                FileWriter.WriteLine("</center></div>")

                FileWriter.WriteLine("")
                ' The script is written inside the body after the tables. changeImage is attached
                ' both to body onload and to each bit button's onclick.
                FileWriter.WriteLine("<SCRIPT type=""text/javascript"">")
                FileWriter.WriteLine("")
                FileWriter.WriteLine("var montharray=new Array(""Jan"",""Feb"",""Mar"",""Apr"",""May"",""Jun"",""Jul"",""Aug"",""Sep"",""Oct"",""Nov"",""Dec"");")
                FileWriter.WriteLine("")
                FileWriter.WriteLine("function changeImage()")
                FileWriter.WriteLine("{")

                ' Third pass: for each bit entry, the script pairs the labelout and imgout
                ' elements that share a number.
                NumLabOut = 0
                ' Creazione dello script che aggiorna le immagini dei bit
                For IndTabella = 0 To ElencoTabelleHTML(Id_TabHtml).Count - 1
                    If ElencoTabelleHTML(Id_TabHtml).Item(IndTabella).Dimensione = "  1 BIT  " OrElse ElencoTabelleHTML(Id_TabHtml).Item(IndTabella).Dimensione = "1 BIT ON " Then
                        FileWriter.WriteLine(vbTab & "// Gestione " & ElencoTabelleHTML(Id_TabHtml).Item(IndTabella).Indirizzo)

                        ' Formo l'ID della label e dell'immagine
                        Id_LabOut = NumLabOut.ToString.PadLeft(3, "0"c)

                        ' Each bit gets its own pair of variables, suffixed with the same
                        ' three-digit number as its elements.
                        FileWriter.WriteLine(vbTab & "var val_" & Id_LabOut & " = document.getElementById ('labelout" & Id_LabOut & "') ;")
                        FileWriter.WriteLine(vbTab & "var out_" & Id_LabOut & " = document.getElementById ('imgout" & Id_LabOut & "') ;")

                        ' A label whose content contains four spaces followed by 0 gets off.png.
                        ' Any other content gets on.png.
                        FileWriter.WriteLine(vbTab & "if (val_" & Id_LabOut & ".innerHTML.indexOf(""    0"") != -1) {" & vbTab)
                        FileWriter.WriteLine(vbTab & vbTab & "out_" & Id_LabOut & ".src=""images/off.png"";")
                        FileWriter.WriteLine(vbTab & "}")
                        FileWriter.WriteLine(vbTab & "else {")
                        FileWriter.WriteLine(vbTab & vbTab & "out_" & Id_LabOut & ".src=""images/on.png"";")
                        FileWriter.WriteLine(vbTab & "}")

                        NumLabOut += 1
                    End If
                Next

                FileWriter.WriteLine("")
                FileWriter.WriteLine("    var today=new Date();")
                FileWriter.WriteLine("    var todayy=today.getYear();")
                ' getYear can return years since 1900, so values under 1000 get 1900 added to give
                ' a four-digit year.
                FileWriter.WriteLine("    if (todayy < 1000) { todayy+=1900; }")
                FileWriter.WriteLine("    var todaym=today.getMonth();")
                FileWriter.WriteLine("    var todayd=today.getDate();")
                FileWriter.WriteLine("    var todayh=today.getHours();")
                FileWriter.WriteLine("    var todaymin=today.getMinutes();")
                FileWriter.WriteLine("    var todaysec=today.getSeconds();")
                FileWriter.WriteLine("")
                FileWriter.WriteLine("    var Datestring=todayd+"" ""+montharray[todaym]+"" ""+todayy;")
                FileWriter.WriteLine("    //zerolead the time for display")
                ' Hours, minutes and seconds below 10 get a leading zero, so 9:05:03 displays as
                ' 09:05:03.
                FileWriter.WriteLine("    todayh   = ( todayh   < 10 ? ""0"" : """" ) + todayh;")
                FileWriter.WriteLine("    todaymin = ( todaymin < 10 ? ""0"" : """" ) + todaymin;")
                FileWriter.WriteLine("    todaysec = ( todaysec < 10 ? ""0"" : """" ) + todaysec;")
                FileWriter.WriteLine("    var TimeString=todayh+"":""+todaymin+"":""+todaysec ;" & vbTab)
                FileWriter.WriteLine("")
                FileWriter.WriteLine("    var myTable = document.getElementById('Valori') ;")
                If NumTabHtml > 0 Then
                    ' With several tables, the date and time both go into the middle cell of the
                    ' first Valori row, replacing the address link written there.
                    FileWriter.WriteLine("    myTable.rows[0].cells[1].innerHTML = Datestring+"" - ""+TimeString ;")

                Else
                    ' With one table, the date and time fill the two empty cells and the address
                    ' link in the third cell is left alone.
                    FileWriter.WriteLine("    myTable.rows[0].cells[0].innerHTML = Datestring ;")
                    FileWriter.WriteLine("    myTable.rows[0].cells[1].innerHTML = TimeString ;")

                End If

                FileWriter.WriteLine("}")
                FileWriter.WriteLine("</SCRIPT> ")

                FileWriter.WriteLine("</body>")

                FileWriter.WriteLine("</html>")

                FileWriter.WriteLine("")

                ' Each page's stream is closed before the next iteration reassigns FileWriter. The
                ' second Close on the same writer in the Finally block has no further effect.
                FileWriter.Close()

            Next

            ' Reached only when every page has been written without an exception.
            MessageBox.Show(ResourcesLang(353), ResourcesLang(1220), MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' Closes a stream left open when an exception interrupted a page, so the partial file
            ' is released.
            If Not FileWriter Is Nothing Then
                FileWriter.Close()
            End If

            FileWriter = Nothing    ' Pulizia Stream
        End Try

    End Sub

    ' ------------------------------------------------
    ' Pulizia dei file che contengono la paginata web
    ' ------------------------------------------------
    Sub SvuotaDir(ByVal directory As String)
        ' Deletes only the files directly inside the folder; subfolders and their contents are
        ' kept. A missing folder raises an exception that the caller handles.
        Dim di As New DirectoryInfo(directory)
        For Each fi As FileInfo In di.GetFiles()
            fi.Delete()
        Next
    End Sub

    ' -------------------------------------
    ' Creatura della pagina 404
    ' -------------------------------------
    Private Sub CreaFile404()
        ' Writes 404.html into the output folder using the terminal name and logo_0.jpg. That
        ' image is produced later, in the first iteration of CreaPaginaHTML's loop.
        Dim SavePath As String
        Try
            SavePath = WorkDirectory & "\Html\fs"

            ' Uses the shared FileWriter, so no page stream may be open in it when this runs. This
            ' method leaves it set to Nothing.
            FileWriter = New StreamWriter(SavePath & "\404.html")

            FileWriter.WriteLine("<!DOCTYPE html PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">")
            FileWriter.WriteLine("<html>")
            FileWriter.WriteLine("  <head>")
            FileWriter.WriteLine("    <meta content=""text/html; charset=windows-1252"" http-equiv=""content-type"">")
            FileWriter.WriteLine("    <title>Webserver Error 404</title>" & vbTab)
            FileWriter.WriteLine(vbTab & "<link rel=""shortcut icon"" href=""images/favicon.ico"">")
            FileWriter.WriteLine("  </head>")
            FileWriter.WriteLine("  <body style=""color: black; background-color: white;"">")
            FileWriter.WriteLine("    <table width=""100%"">")
            FileWriter.WriteLine("      <tbody>")
            FileWriter.WriteLine("        <tr valign=""top"">")
            FileWriter.WriteLine("          <td width=""80""><br>")
            FileWriter.WriteLine("            <div style=""text-align: center;""><img style=""width: 290px; height: 110px;""")
            FileWriter.WriteLine("")
            FileWriter.WriteLine("                alt=""ST logo"" src=""images/logo_0.jpg""></div>")
            FileWriter.WriteLine("          </td>")
            FileWriter.WriteLine("          <td width=""500"">")
            FileWriter.WriteLine("            <h1><small><small><small><small><big><big><big style=""font-weight: bold;""><big><strong><span")
            FileWriter.WriteLine("")
            FileWriter.WriteLine("                                  style=""font-style: italic;"">" & Terminale.Nome & " Webserver")
            FileWriter.WriteLine("                                  </span></strong></big></big></big></big></small></small></small></small>")
            FileWriter.WriteLine("              <small style=""font-family: Verdana;""><small><big><big><big><big style=""font-weight: bold; color: rgb(51, 51, 255);""><big><strong><span")
            FileWriter.WriteLine("")
            FileWriter.WriteLine("                                style=""font-style: italic;""></span></strong></big><span")
            FileWriter.WriteLine("")
            FileWriter.WriteLine("                            style=""color: rgb(51, 51, 255);"">" & "<br>")
            FileWriter.WriteLine("                          </span></big></big></big></big></small></small></h1>")
            FileWriter.WriteLine("            <h2>404 - Page not found</h2>")
            FileWriter.WriteLine("            <p><span style=""font-family: Times New Roman,Times,serif;""> Sorry,")
            FileWriter.WriteLine("                the page you are requesting was not found on this server.</span></p>")
            FileWriter.WriteLine("          </td>")
            FileWriter.WriteLine("        </tr>")
            FileWriter.WriteLine("      </tbody>")
            FileWriter.WriteLine("    </table>")
            FileWriter.WriteLine("  </body>")
            FileWriter.WriteLine("</html>")
            FileWriter.WriteLine("")

            FileWriter.Close()

            ' FlgOK records the outcome. Errors are shown here and not rethrown, so the caller
            ' carries on after a failure.
            FlgOK = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
        Finally
            If Not FileWriter Is Nothing Then
                FileWriter.Close()
            End If

            FileWriter = Nothing    ' Pulizia Stream
        End Try
    End Sub

    ' -------------------------------------
    ' Creatura della pagina Immissione Password
    ' -------------------------------------
    Private Sub CreaFileIndexPassword()
        ' Writes the password prompt page under the plain name of the current table, index.html or
        ' page_N.html. It relies on the caller having set Id_TabHtml.
        Dim SavePath As String
        Dim NomeFileHTML As String

        Try
            SavePath = WorkDirectory & "\Html\fs"

            NomeFileHTML = If(Id_TabHtml = 0, "index", "page_" & Id_TabHtml)

            ' Opens the shared FileWriter. CreaPaginaHTML opens its own page stream only after
            ' this method returns, so the two never overlap.
            FileWriter = New StreamWriter(SavePath & "\" & NomeFileHTML & ".html")

            FileWriter.WriteLine("<!DOCTYPE html PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">")
            FileWriter.WriteLine("<html>")
            FileWriter.WriteLine("  <head>")
            FileWriter.WriteLine("    <meta content=""text/html; charset=windows-1252"" http-equiv=""content-type"">")
            FileWriter.WriteLine("    <title>Insert Password</title>")
            FileWriter.WriteLine(vbTab & "  <link rel=""shortcut icon"" href=""images/favicon.ico"">")
            FileWriter.WriteLine("  </head>")
            FileWriter.WriteLine("  <body style=""color: black; background-color: white;"">")
            FileWriter.WriteLine("    <table width=""100%"">")
            FileWriter.WriteLine("      <tbody>")
            FileWriter.WriteLine("        <tr valign=""top"">")
            FileWriter.WriteLine("          <td width=""128""><br>")
            FileWriter.WriteLine("            <div style=""text-align: center;""><img style=""width: 128px; height: 128px;""")
            ' Refers to the per-table password_N.png, which CreaPaginaHTML copies just before
            ' calling this method.
            FileWriter.WriteLine("              alt=""Password"" src=""images/password_" & Id_TabHtml.ToString & ".png""></div>")
            FileWriter.WriteLine("          </td>")
            FileWriter.WriteLine("          <td width=""500"">")
            FileWriter.WriteLine("            <h1><small><small><small><small><big><big><big style=""font-weight: bold;""><big><strong>")
            FileWriter.WriteLine("              <span style=""font-style: italic;"">" & HTML_Titolo(Id_TabHtml) & " Webserver")
            FileWriter.WriteLine("                </span></strong></big></big></big></big></small></small></small></small>")
            FileWriter.WriteLine("")
            FileWriter.WriteLine("              <small style=""font-family: Verdana;""><small><big><big><big><big style=""font-weight: bold; color: rgb(51, 51, 255);""><big><strong><span")
            FileWriter.WriteLine("                style=""font-style: italic;""></span></strong></big><span")
            FileWriter.WriteLine("                style=""color: rgb(51, 51, 255);"">" & "<br>")
            FileWriter.WriteLine("              </span></big></big></big></big></small></small></h1>")
            FileWriter.WriteLine("            <h2>Insert Password : <br/>")
            FileWriter.WriteLine("             <input type=""password"" id=""segreto""/;>")
            FileWriter.WriteLine("             <input type=""button"" value="" Enter "" onclick=AreaProtetta();>")
            FileWriter.WriteLine("          </h2></td>")
            FileWriter.WriteLine("        </tr>")
            FileWriter.WriteLine("      </tbody>")
            FileWriter.WriteLine("    </table>")
            FileWriter.WriteLine("  <SCRIPT type=""text/javascript"">")
            FileWriter.WriteLine("  function AreaProtetta() {")
            ' The browser builds the target from the typed text with each space replaced by an
            ' underscore. This is the same rule used for the protected page's file name, so only
            ' matching text reaches an existing page.
            FileWriter.WriteLine("    location.href = """ & NomeFileHTML & """ + document.getElementById('segreto').value.replace(/ /g, '_') + "".html"";")
            FileWriter.WriteLine("  }")
            FileWriter.WriteLine("  </SCRIPT>")
            FileWriter.WriteLine("  </body>")
            FileWriter.WriteLine("</html>")
            FileWriter.WriteLine("")

            ' Closed here on success. The Finally block repeats the close for the error path and
            ' clears the shared reference.
            FileWriter.Close()

            FlgOK = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
        Finally
            If Not FileWriter Is Nothing Then
                FileWriter.Close()
            End If

            FileWriter = Nothing    ' Pulizia Stream
        End Try
    End Sub


    ' -------------------------------------
    ' Disegna il logo
    ' -------------------------------------
    Private Sub DisegnaLogo(ByVal TmpLogo As String)
        ' Builds a bitmap from a logo description string and places it in PicLogo.BackgroundImage
        ' for CreaPaginaHTML to save.
        Dim BitMapImage As Bitmap
        Dim Grafic As Graphics
        Dim FlgColOrig As Boolean

        ' The first ten characters hold the width and height as five digits each; a string
        ' starting 0020700077 gives a 207×77 bitmap. A non-numeric prefix makes CInt throw, and
        ' CreaPaginaHTML catches that.
        BitMapImage = New Bitmap(CInt(TmpLogo.Substring(0, 5)), CInt(TmpLogo.Substring(5, 5)))

        Grafic = Graphics.FromImage(BitMapImage)

        ' Disegno dimensioni originali
        Grafic.SmoothingMode = Drawing2D.SmoothingMode.None             ' Diminuisce la qualita e aumenta la velocita'
        Grafic.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor ' Non aumenta le dimensioni
        ' The white clear fills every pixel the drawing call leaves untouched, which the saved
        ' JPEG then keeps.
        Grafic.Clear(Color.White)

        ' DisplayColori is forced to True only for the drawing call and then restored. If the call
        ' throws, the restore is skipped.
        FlgColOrig = Terminale.DisplayColori
        Terminale.DisplayColori = True
        DisegnaImmagineDaMappa(Grafic, TmpLogo, 0, 0, 1, -1)
        Terminale.DisplayColori = FlgColOrig

        ' dispose
        Grafic.Dispose()

        ' Replaces the previous background image. The bitmap stays reachable through the control
        ' until the caller saves it.
        PicLogo.BackgroundImage = BitMapImage
    End Sub


    ' ---------------------------------------------------
    ' Gestione dei tasti funzione e dell'help (F11)
    ' ---------------------------------------------------
    Private Sub frmNumTabHTML_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Key shortcuts call the button handlers directly: Escape exits, Enter asks to generate,
        ' and F1 to F8 open the editor for tables 1 to 8. The F-keys do not check which buttons
        ' are visible, so a table beyond the selected count can still be opened.
        Select Case e.KeyCode
            Case Keys.Escape
                btnAnnulla_Click(sender, e)

            Case Keys.Enter
                btnOK_Click(sender, e)

            Case Keys.F1
                btnModificaTab_0_Click(sender, e)

            Case Keys.F2
                btnModificaTab_1_Click(sender, e)

            Case Keys.F3
                btnModificaTab_2_Click(sender, e)

            Case Keys.F4
                btnModificaTab_3_Click(sender, e)

            Case Keys.F5
                btnModificaTab_4_Click(sender, e)

            Case Keys.F6
                btnModificaTab_5_Click(sender, e)

            Case Keys.F7
                btnModificaTab_6_Click(sender, e)

            Case Keys.F8
                btnModificaTab_7_Click(sender, e)

            Case Keys.F11
                Try
                    ' F11 opens a fixed topic in the NomeFileHelp file. Any failure is reported in
                    ' a message box.
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "CreateHTMLPages.htm")

                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try

        End Select

    End Sub


    ' -----------------------------------------------
    ' Inizializzazione maschera del numero di tabelle
    ' -----------------------------------------------
    Private Sub frmNumTabHTML_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = SceltaIconaForm()

        cmbNumTabelle.Items.Clear()
        ' The combo lists 1 to 8, so its zero-based index equals the stored NumTabHtml and the
        ' index of the last table.
        For I As Integer = 0 To 7
            cmbNumTabelle.Items.Add(I + 1)
        Next

        ' NumTabHtml must be 0 to 7 here, or the assignment throws. Because the list was just
        ' cleared, the index always changes, which raises SelectedIndexChanged and sets the
        ' visible rows.
        cmbNumTabelle.SelectedIndex = NumTabHtml

        ' Aggionamento scritte e titoli
        AggiornaTestiNumTabHTML()
        ' Fills each table label from the current HTML_Titolo value.
        AggiornaNomiTabelle()
    End Sub

    ' -----------------------------------------------
    ' Aggionamento scritte e titoli
    ' -----------------------------------------------
    Private Sub AggiornaTestiNumTabHTML()
        Me.Text = ResourcesLang(1220)
        lblTitolo.Text = ResourcesLang(1289)
        lblNumTabelle.Text = ResourcesLang(1288)

        btnCrea.Values.ExtraText = ResourcesLang(1220)
        btnEsci.Values.ExtraText = ResourcesLang(9)

        ' The F-key in each caption matches the KeyDown mapping, from F1 for table 1 through F8
        ' for table 8.
        btnModificaTab_0.Text = ResourcesLang(100) & " [F1]"
        btnModificaTab_1.Text = ResourcesLang(100) & " [F2]"
        btnModificaTab_2.Text = ResourcesLang(100) & " [F3]"
        btnModificaTab_3.Text = ResourcesLang(100) & " [F4]"
        btnModificaTab_4.Text = ResourcesLang(100) & " [F5]"
        btnModificaTab_5.Text = ResourcesLang(100) & " [F6]"
        btnModificaTab_6.Text = ResourcesLang(100) & " [F7]"
        btnModificaTab_7.Text = ResourcesLang(100) & " [F8]"
    End Sub

    ' --------------------------------------------------------------
    ' Aggionamento dei nomi delle tabelle HTML
    ' --------------------------------------------------------------
    Private Sub AggiornaNomiTabelle()

        ' The first label is marked INDEX because CreaPaginaHTML writes table 0 as index.html. The
        ' other tables become page_1 to page_7.
        lblTabella_0.Text = "INDEX = " & ResourcesLang(736) & " 1 : " & HTML_Titolo(0)
        lblTabella_1.Text = ResourcesLang(736) & " 2 : " & HTML_Titolo(1)
        lblTabella_2.Text = ResourcesLang(736) & " 3 : " & HTML_Titolo(2)
        lblTabella_3.Text = ResourcesLang(736) & " 4 : " & HTML_Titolo(3)
        lblTabella_4.Text = ResourcesLang(736) & " 5 : " & HTML_Titolo(4)
        lblTabella_5.Text = ResourcesLang(736) & " 6 : " & HTML_Titolo(5)
        lblTabella_6.Text = ResourcesLang(736) & " 7 : " & HTML_Titolo(6)
        lblTabella_7.Text = ResourcesLang(736) & " 8 : " & HTML_Titolo(7)

    End Sub
    ' --------------------------------------------------------------
    ' Aggionamento del numero di tabelle HTML visualizzate
    ' --------------------------------------------------------------
    Private Sub cmbNumTabelle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNumTabelle.SelectedIndexChanged
        ' Rows up to and including the selected index are shown. Index 2 shows the first three
        ' labels and buttons and hides the rest.
        lblTabella_0.Visible = cmbNumTabelle.SelectedIndex >= 0
        btnModificaTab_0.Visible = cmbNumTabelle.SelectedIndex >= 0

        lblTabella_1.Visible = cmbNumTabelle.SelectedIndex >= 1
        btnModificaTab_1.Visible = cmbNumTabelle.SelectedIndex >= 1

        lblTabella_2.Visible = cmbNumTabelle.SelectedIndex >= 2
        btnModificaTab_2.Visible = cmbNumTabelle.SelectedIndex >= 2

        lblTabella_3.Visible = cmbNumTabelle.SelectedIndex >= 3
        btnModificaTab_3.Visible = cmbNumTabelle.SelectedIndex >= 3

        lblTabella_4.Visible = cmbNumTabelle.SelectedIndex >= 4
        btnModificaTab_4.Visible = cmbNumTabelle.SelectedIndex >= 4

        lblTabella_5.Visible = cmbNumTabelle.SelectedIndex >= 5
        btnModificaTab_5.Visible = cmbNumTabelle.SelectedIndex >= 5

        lblTabella_6.Visible = cmbNumTabelle.SelectedIndex >= 6
        btnModificaTab_6.Visible = cmbNumTabelle.SelectedIndex >= 6

        lblTabella_7.Visible = cmbNumTabelle.SelectedIndex >= 7
        btnModificaTab_7.Visible = cmbNumTabelle.SelectedIndex >= 7

    End Sub

    ' -----------------------------------------
    ' Premuto pulsante modifica variabile tab 1
    ' -----------------------------------------
    Private Sub btnModificaTab_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificaTab_0.Click
        ' Id_TabHtml is set before the modal dialog opens. After it closes, the labels are rebuilt
        ' so a changed title appears.
        Id_TabHtml = 0

        ' Chiamo la form di modifica della tabella
        frmCreaPagineHTML.ShowDialog()

        AggiornaNomiTabelle()
    End Sub

    ' -----------------------------------------
    ' Premuto pulsante modifica variabile tab 2
    ' -----------------------------------------
    Private Sub btnModificaTab_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificaTab_1.Click
        ' Same pattern as the first button, with table index 1.
        Id_TabHtml = 1

        ' Chiamo la form di modifica della tabella
        frmCreaPagineHTML.ShowDialog()

        AggiornaNomiTabelle()
    End Sub

    ' -----------------------------------------
    ' Premuto pulsante modifica variabile tab 3
    ' -----------------------------------------
    Private Sub btnModificaTab_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificaTab_2.Click
        Id_TabHtml = 2

        ' Chiamo la form di modifica della tabella
        frmCreaPagineHTML.ShowDialog()

        AggiornaNomiTabelle()
    End Sub

    ' -----------------------------------------
    ' Premuto pulsante modifica variabile tab 4
    ' -----------------------------------------
    Private Sub btnModificaTab_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificaTab_3.Click
        Id_TabHtml = 3

        ' Chiamo la form di modifica della tabella
        frmCreaPagineHTML.ShowDialog()

        AggiornaNomiTabelle()
    End Sub

    ' -----------------------------------------
    ' Premuto pulsante modifica variabile tab 5
    ' -----------------------------------------
    Private Sub btnModificaTab_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificaTab_4.Click
        ' Same pattern, with table index 4; F5 reaches this handler as well.
        Id_TabHtml = 4

        ' Chiamo la form di modifica della tabella
        frmCreaPagineHTML.ShowDialog()

        AggiornaNomiTabelle()
    End Sub

    ' -----------------------------------------
    ' Premuto pulsante modifica variabile tab 6
    ' -----------------------------------------
    Private Sub btnModificaTab_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificaTab_5.Click
        Id_TabHtml = 5

        ' Chiamo la form di modifica della tabella
        frmCreaPagineHTML.ShowDialog()

        AggiornaNomiTabelle()
    End Sub

    ' -----------------------------------------
    ' Premuto pulsante modifica variabile tab 7
    ' -----------------------------------------
    Private Sub btnModificaTab_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificaTab_6.Click
        Id_TabHtml = 6

        ' Chiamo la form di modifica della tabella
        frmCreaPagineHTML.ShowDialog()

        AggiornaNomiTabelle()
    End Sub

    ' -----------------------------------------
    ' Premuto pulsante modifica variabile tab 8
    ' -----------------------------------------
    Private Sub btnModificaTab_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificaTab_7.Click
        Id_TabHtml = 7

        ' Chiamo la form di modifica della tabella
        frmCreaPagineHTML.ShowDialog()

        ' As for the other buttons, the labels are rebuilt after the dialog for table index 7
        ' closes.
        AggiornaNomiTabelle()
    End Sub

End Class
