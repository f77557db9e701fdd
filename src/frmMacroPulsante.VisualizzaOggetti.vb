' Shows and labels the parameter fields for the two macro slots of the button-macro form (one P,
' one R), restricts and clamps what users can type into its numeric text boxes, and checks that a
' button image fits the preview area. The macro pickers drive VisualizzaOggetti, which reads each
' macro's parameter count and labels from ElencoMacro. SetupEventHandlers must run before the
' input rules apply, because it attaches the focus, key and text handlers that keep each box
' numeric and within MaxValueText. Option Compare Text makes the = comparisons on macro and
' control names case-insensitive, but not StartsWith or Contains.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmMacroPulsante
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Event ComboBox"

    ''' <summary>
    ''' Both macro combos share this handler: 0 resets the P slot's fields and any other value
    ''' resets the R slot's.
    ''' </summary>
    Private Sub CambioMacroSelezionata(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbMacroP.SelectedIndexChanged, cmbMacroR.SelectedIndexChanged

        ' Compares the sender's Name, so renaming either combo in the designer sends every change
        ' to the R slot.
        VisualizzaOggetti(If(CType(sender, KryptonComboBox).Name = "cmbMacroP", 0, 1))

    End Sub

#End Region

#Region "Funzioni/Sub"

    ''' <summary>
    ''' TmpTasto only picks which slot's fields go back to "0" and which print combo goes back to
    ''' its first item; both loops below then refresh both slots from their combos. Each ElencoMacro
    ''' entry is read as NAME=N,desc,desc,... where N is a single digit giving the parameter count.
    ''' </summary>
    Private Sub VisualizzaOggetti(ByVal TmpTasto As Int32)
        Dim TmpDescPagina As New List(Of String)
        Dim TmpDec As Integer
        Dim TmpVir As Integer
        Dim TmpVir2 As Integer
        Dim TmpNumParamMacro As Integer
        Dim TmpCarattere As String
        Dim TmpMacro As String

        TmpDescPagina.Clear()

        If TmpTasto = 0 Then
            txtPaginaDATAP.Text = "0"
            txtValoreBitP.Text = "0"
            cmbComMacPrintP.SelectedIndex = 0
        Else
            txtPaginaDATAR.Text = "0"
            txtValoreBitR.Text = "0"
            cmbComMacPrintR.SelectedIndex = 0
        End If

        ' An empty selection leaves the P controls as they were; otherwise only the first entry
        ' whose name matches is used.
        For Each TmpCarattere In ElencoMacro
            If cmbMacroP.Text = String.Empty Then Exit For
            TmpDec = TmpCarattere.IndexOf("=")
            If cmbMacroP.Text = TmpCarattere.Substring(0, TmpDec) Then
                btnMacroSegmentP.Visible = cmbMacroP.Text = "MAC_SEGMENT"

                If cmbMacroP.Text.StartsWith("MAC_PRINT") Then
                    txtPaginaDATAP.Visible = False
                    cmbComMacPrintP.Visible = True
                Else
                    ' A count of 1 or more shows the page/DATA box and its label, and 2 or more
                    ' also shows the bit/value box; MAC_PRINT macros swap the text box for the
                    ' print-command combo.
                    txtPaginaDATAP.Visible = Convert.ToInt32(TmpCarattere.Substring(TmpDec + 1, 1)) >= 1
                    cmbComMacPrintP.Visible = False
                End If

                lblPaginaDATAP.Visible = Convert.ToInt32(TmpCarattere.Substring(TmpDec + 1, 1)) >= 1
                lblValoreBitP.Visible = Convert.ToInt32(TmpCarattere.Substring(TmpDec + 1, 1)) >= 2
                txtValoreBitP.Visible = Convert.ToInt32(TmpCarattere.Substring(TmpDec + 1, 1)) >= 2

                TmpNumParamMacro = Convert.ToInt32(TmpCarattere.Substring(TmpDec + 1, 1))
                ' Example: "X=2,a,b,c,d,e,f" gives the list "a :" to "f :". The first search
                ' starts at index 0, so the comma after the digit is found first and the digit
                ' itself is never added.
                If TmpNumParamMacro >= 1 Then
                    TmpVir2 = 0
                    Do
                        'cerco virgole dopo TmpDec
                        TmpDec = TmpCarattere.IndexOf(",", TmpVir2)
                        TmpVir = TmpCarattere.IndexOf(",", TmpDec + 1)
                        If TmpVir < 0 Then
                            TmpDescPagina.Add(TmpCarattere.Substring(TmpDec + 1) + " :") ' Prendo tutta la stringa
                        Else
                            TmpDescPagina.Add(TmpCarattere.Substring(TmpDec + 1, TmpVir - TmpDec - 1) + " :") ' Prendo uno dei parametri
                        End If
                        ' Each pass resumes one character after the comma just used, so the next
                        ' IndexOf finds the following comma, and the last piece runs to the end of
                        ' the string.
                        TmpVir2 = TmpDec + 1
                    Loop While TmpVir >= 0
                    ' LinguaPC selects the first parameter's text, and the same index plus 3
                    ' selects the second's. With LinguaPC = 1, the labels get "b :" and "e :".
                    lblPaginaDATAP.Text = TmpDescPagina(My.Settings.LinguaPC)
                    If TmpNumParamMacro >= 2 Then
                        lblValoreBitP.Text = TmpDescPagina(My.Settings.LinguaPC + 3)
                    End If
                End If

                Exit For
            End If
        Next

        TmpDescPagina.Clear()

        ' Same parsing as the P loop, applied to the R combo and its controls.
        For Each TmpCarattere In ElencoMacro
            If cmbMacroR.Text = String.Empty Then Exit For
            TmpDec = TmpCarattere.IndexOf("=")
            If cmbMacroR.Text = TmpCarattere.Substring(0, TmpDec) Then
                btnMacroSegmentR.Visible = cmbMacroR.Text = "MAC_SEGMENT"

                If cmbMacroR.Text.StartsWith("MAC_PRINT") Then
                    txtPaginaDATAR.Visible = False
                    cmbComMacPrintR.Visible = True
                Else
                    txtPaginaDATAR.Visible = Convert.ToInt32(TmpCarattere.Substring(TmpDec + 1, 1)) >= 1
                    cmbComMacPrintR.Visible = False
                End If

                lblPaginaDATAR.Visible = Convert.ToInt32(TmpCarattere.Substring(TmpDec + 1, 1)) >= 1
                lblValoreBitR.Visible = Convert.ToInt32(TmpCarattere.Substring(TmpDec + 1, 1)) >= 2
                txtValoreBitR.Visible = Convert.ToInt32(TmpCarattere.Substring(TmpDec + 1, 1)) >= 2

                TmpNumParamMacro = Convert.ToInt32(TmpCarattere.Substring(TmpDec + 1, 1))
                If TmpNumParamMacro >= 1 Then
                    TmpVir2 = 0
                    Do
                        'cerco virgole dopo TmpDec
                        TmpDec = TmpCarattere.IndexOf(",", TmpVir2)
                        TmpVir = TmpCarattere.IndexOf(",", TmpDec + 1)
                        If TmpVir < 0 Then
                            TmpDescPagina.Add(TmpCarattere.Substring(TmpDec + 1) + " :") ' Prendo tutta la stringa
                        Else
                            TmpDescPagina.Add(TmpCarattere.Substring(TmpDec + 1, TmpVir - TmpDec - 1) + " :") ' Prendo uno dei parametri
                        End If
                        TmpVir2 = TmpDec + 1
                    Loop While TmpVir >= 0
                    lblPaginaDATAR.Text = TmpDescPagina(My.Settings.LinguaPC)
                    If TmpNumParamMacro >= 2 Then
                        lblValoreBitR.Text = TmpDescPagina(My.Settings.LinguaPC + 3)
                    End If
                End If

                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Reopens the image-insert dialog until the image at its chosen position fits the preview
    ''' area, or until the dialog ends without FlgOK set, which returns False. Data passes both ways
    ''' through shared fields: the file, position, image size and limits are set before ShowDialog,
    ''' and the position is read back from Img_Dim_X/Y afterwards.
    ''' </summary>
    Public Function ControllaSpazioNecessarioImmaginePulsante(ByVal FileBmp As String, _
                                                            ByVal Ref_X As Integer, ByVal Ref_Y As Integer, _
                                                            ByVal FlgShowError As Boolean) As Boolean
        Dim TempMaxSpace_X As Integer
        Dim TempMaxSpace_Y As Integer
        Dim MsgText() As String

        ' The limits are in unzoomed units. For example, a 480-pixel-wide PicTesto at nZoom 2
        ' gives a limit of 240 for X.
        TempMaxSpace_X = CInt(PicTesto.Width / nZoom)
        TempMaxSpace_Y = CInt(PicTesto.Height / nZoom)
        ControllaSpazioNecessarioImmaginePulsante = False

        Do

            ' The file is reopened on each pass just to read its size, and the bitmap is disposed
            ' at once, so the file is not kept open.
            Using TmpBmp As Bitmap = CType(Bitmap.FromFile(FileBmp), Bitmap)
                AltezzaImmagine = TmpBmp.Height
                LarghezzaImmagine = TmpBmp.Width
            End Using
            File_LibKer = FileBmp
            Img_Dim_X = Ref_X
            Img_Dim_Y = Ref_Y
            Max_Dim_X = TempMaxSpace_X
            Max_Dim_Y = TempMaxSpace_Y

            frmInsertImage.ShowDialog()

            If Not FlgOK Then Return False

            Ref_X = Img_Dim_X
            Ref_Y = Img_Dim_Y

            ' Example: X 150 plus width 100 makes 250, which is over the 240 limit, so the dialog
            ' opens again. When FlgShowError is set, the message shows both sums against their
            ' limits.
            If LarghezzaImmagine + Ref_X > TempMaxSpace_X OrElse _
                AltezzaImmagine + Ref_Y > TempMaxSpace_Y Then
                If FlgShowError Then
                    MsgText = New String() { _
                    ResourcesLang(572), _
                    vbNewLine & vbNewLine & "X : ", Ref_X.ToString, " + Width  : ", LarghezzaImmagine.ToString, " >> Max X : ", TempMaxSpace_X.ToString, _
                    vbCrLf & "Y : ", Ref_Y.ToString, " + Height : ", AltezzaImmagine.ToString, " >> Max Y : ", TempMaxSpace_Y.ToString _
                    }

                    MessageBox.Show(String.Concat(MsgText), ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

                ControllaSpazioNecessarioImmaginePulsante = False
            Else
                ControllaSpazioNecessarioImmaginePulsante = True
            End If

        Loop While ControllaSpazioNecessarioImmaginePulsante = False

        Return True

    End Function

#End Region

#Region "EventControl"

    ''' <summary>
    ''' When a box that currently holds a DATA parameter loses focus, a single character is padded
    ''' to two, so "5" becomes "05"; any other content is left as it is.
    ''' </summary>
    Private Sub CheckDataWrEnable(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtPaginaDATAR.LostFocus, txtPaginaDATAP.LostFocus

        Dim txtTmp As KryptonTextBox

        txtTmp = CType(sender, KryptonTextBox)

        If txtTmp.Name = "txtPaginaDATAP" And Not lblPaginaDATAP.Text.Contains("DATA") Then Exit Sub
        If txtTmp.Name = "txtPaginaDATAR" And Not lblPaginaDATAR.Text.Contains("DATA") Then Exit Sub

        If txtTmp.Text.Length = 1 Then
            txtTmp.Text = "0" & txtTmp.Text
        End If

    End Sub

#End Region

#Region "MaxValueText"

    ''' <summary>
    ''' Looks at the text boxes placed directly on KryptonPanel, inside panels one level down, and
    ''' inside each group box's first child container; deeper nesting is not searched. txtSpessore
    ''' is added by name.
    ''' </summary>
    Private Sub SetupEventHandlers()
        For Each ctrl As Control In KryptonPanel.Controls
            If TypeOf ctrl Is KryptonTextBox Then
                AggiungiEventiTextBox(ctrl)

            ElseIf TypeOf ctrl Is KryptonPanel Then
                For Each ctrl2 As Control In ctrl.Controls
                    If TypeOf ctrl2 Is KryptonTextBox Then
                        AggiungiEventiTextBox(ctrl2)
                    End If
                Next

            ElseIf TypeOf ctrl Is KryptonGroupBox Then
                For Each ctrl3 As Control In ctrl.Controls(0).Controls
                    If TypeOf ctrl3 Is KryptonTextBox Then
                        AggiungiEventiTextBox(ctrl3)
                    End If
                Next

            End If
        Next

        AggiungiEventiTextBox(txtSpessore)

    End Sub

    Private Sub AggiungiEventiTextBox(ByVal Ctrl As Control)
        Dim KText As KryptonTextBox

        KText = CType(Ctrl, KryptonTextBox)

        ' Focusing or clicking selects the whole value, so typing replaces it and does not append
        ' to it.
        AddHandler Ctrl.GotFocus, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.MouseClick, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.Click, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.TextChanged, AddressOf Controls_TextChanged
        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown

    End Sub

    Private Sub Controls_GotFocus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim KText As KryptonTextBox

        KText = CType(sender, KryptonTextBox)
        KText.SelectAll()
    End Sub

    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Ctrl+C and Ctrl+V pass untouched; pasted text is checked afterwards by
        ' Controls_TextChanged.
        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then Exit Sub
        ' Any other key with Alt, Ctrl or Shift is swallowed, which blocks Shift+digit symbols.
        If e.Alt Or e.Control Or e.Shift Then e.SuppressKeyPress = True

        ' Only top-row and keypad digits and the editing and navigation keys listed here get
        ' through.
        If Not ((e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9) OrElse e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete OrElse _
                 e.KeyCode = Keys.Home OrElse e.KeyCode = Keys.End OrElse e.KeyCode = Keys.Insert OrElse e.KeyCode = Keys.Left OrElse e.KeyCode = Keys.Right) Then
            e.SuppressKeyPress = True
        End If

    End Sub

    ''' <summary>
    ''' Picks the upper limit for the box that changed, from its name and from the text of its label
    ''' or macro combo, then clamps the text. The first matching branch wins, so a label containing
    ''' DATA takes priority over BIT, PAGE and the rest.
    ''' </summary>
    Private Sub Controls_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim KText As KryptonTextBox

        KText = CType(sender, KryptonTextBox)
        Try
            If KText.Text = String.Empty Then Exit Sub

            If (KText.Name = "txtPaginaDATAP" And lblPaginaDATAP.Text.Contains("DATA")) Or _
                (KText.Name = "txtPaginaDATAR" And lblPaginaDATAR.Text.Contains("DATA")) Or _
                (KText.Name = "txtValoreBitP" And lblValoreBitP.Text.Contains("DATA")) Or _
                (KText.Name = "txtValoreBitR" And lblValoreBitR.Text.Contains("DATA")) Then

                If Not Terminale.Plc Then
                    MaxValueText = 65535
                Else
                    ' For a PLC terminal, the limit is the number that starts five characters
                    ' after the last "DATA" in Terminale.Data, which skips the four letters plus
                    ' one more character.
                    MaxValueText = Convert.ToInt32(Terminale.Data.Substring(Terminale.Data.LastIndexOf("DATA") + 5))
                End If

            ElseIf (KText.Name = "txtValoreBitP" And lblValoreBitP.Text.ToUpper.Contains("BIT")) Or _
                    (KText.Name = "txtValoreBitR" And lblValoreBitR.Text.ToUpper.Contains("BIT")) Then
                MaxValueText = 15

            ElseIf (KText.Name = "txtValoreBitP" And cmbMacroP.Text.ToUpper.Contains("PRINT_PAG")) Or _
                (KText.Name = "txtValoreBitR" And cmbMacroR.Text.ToUpper.Contains("PRINT_PAG")) Then
                ' Page limits are the highest valid index of whichever page list matches the
                ' display type.
                If Terminale.Display = "TEXT" Then
                    MaxValueText = PaginaText.Count - 1
                Else
                    MaxValueText = PaginaGraph.Count - 1
                End If

            ElseIf (KText.Name = "txtPaginaDATAP" And cmbMacroP.Text.ToUpper.Contains("PAGE")) Or _
                (KText.Name = "txtPaginaDATAR" And cmbMacroR.Text.ToUpper.Contains("PAGE")) Then
                If Terminale.Display = "TEXT" Then
                    MaxValueText = PaginaText.Count - 1
                Else
                    MaxValueText = PaginaGraph.Count - 1
                End If

            ElseIf (KText.Name = "txtPaginaDATAP" And lblPaginaDATAP.Text.Contains("OUT")) Or _
                (KText.Name = "txtPaginaDATAR" And lblPaginaDATAR.Text.Contains("OUT")) Then
                MaxValueText = 1023

            ElseIf (KText.Name = "txtPaginaDATAP" And lblPaginaDATAP.Text.Contains("FLAG")) Or _
                (KText.Name = "txtPaginaDATAR" And lblPaginaDATAR.Text.Contains("FLAG")) Then
                ' Same offset scheme as the DATA limit, read from Terminale.Flags after its last
                ' "FLAG".
                MaxValueText = Convert.ToInt32(Terminale.Flags.Substring(Terminale.Flags.LastIndexOf("FLAG") + 5))
            ElseIf KText.Name = "txtSpessore" Then
                MaxValueText = 15
            Else
                MaxValueText = 65535
            End If

        Catch ex As Exception
            ' If the limit cannot be read, it becomes 0, so any non-empty entry is then replaced
            ' by "0".
            MaxValueText = 0
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Dim TmpValore As Integer
            ' Finally also runs after the early Exit Sub, so the empty-text guard is repeated
            ' here. Non-numeric text, or a value over the limit, is replaced by the limit: "20"
            ' with limit 15 becomes "15". That assignment raises TextChanged again, and this time
            ' the value passes.
            If KText.Text <> String.Empty AndAlso (Not Integer.TryParse(KText.Text, TmpValore) OrElse TmpValore > MaxValueText) Then
                KText.Text = MaxValueText.ToString
            End If
        End Try

    End Sub

#End Region

#Region "SetImageBackgroud"

    ''' <summary>
    ''' Replaces ImgKey with a new bitmap the size of PicTesto, filled with the given color.
    ''' </summary>
    Public Sub SetImageBackground(ByVal Color As Color)

        ImgKey = New Bitmap(PicTesto.Width, PicTesto.Height)
        Dim g As Graphics = Graphics.FromImage(ImgKey)
        Using TmpBrush As New SolidBrush(Color)
            g.FillRectangle(TmpBrush, 0, 0, ImgKey.Width, ImgKey.Height)
        End Using
        g.Dispose()

    End Sub

#End Region

End Class
