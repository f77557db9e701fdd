' Edits the segment macro of the selected key on the current page by packing eight segment checks
' and three option flags into one number that is stored as text, with the DATA value stored next
' to it. On load, the captions and list items are filled from the language table, and then any
' stored number is decoded back into the checks and radio buttons. OK encodes the controls again
' into the same slot. Both directions pick the page collection from the terminal display type and
' the slot index from FlgSegment (0 or 1) in the same way, so what is saved reads back.
Option Compare Text

Imports System.Windows.Forms

Public Class frmSegment

    ''' <summary>
    ''' Bits 0 to 7 are the segments, 0x100 selects F10/F11, 0x200 is consecutive and 0x400 is LED
    ''' periods. For example, segments 1 and 3 plus consecutive give 1 + 4 + 0x200 = 517, which is
    ''' stored as "517".
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'OK cliccato, salvo i dati.
        Dim i As Integer
        Dim pulsante As StrutturaPulsante
        Dim risultato As Long = 0

        If Terminale.Display.ToUpper = "TEXT" Then
            pulsante = PaginaText(IdPag).Pulsanti(SelectKey)
        Else
            pulsante = PaginaGraph(IdPag).Pulsanti(SelectKey)
        End If
        If FlgSegment = True Then
            i = 0
        Else
            i = 1
        End If

        'Genero Loop da 0 a 7 per memorizzare lo stato dei segment da accendere
        For c As Integer = 0 To 7
            If Me.CheckedListBox.CheckedIndices.Contains(c) = True Then
                ' Bit c matches list item c in the order AggiornaTestiMacroSegment adds them.
                risultato = risultato Or 2 ^ c
            End If
        Next
        With pulsante
            If Me.rbButtonsF10F11.Checked = True Then
                ' After the loop the value is below 0x100, so adding the flags sets their bits
                ' just as Or would.
                risultato = risultato + &H100
            End If
            If Me.rbConsecutiviSI.Checked = True Then
                risultato = risultato + &H200
            End If
            If Me.rbLedPeriodiSI.Checked = True Then
                risultato = risultato + &H400
                ' The DATA number is kept only when LED periods is on, and "0" is stored
                ' otherwise.
                .ValoreBit(i) = Me.txtDATA.Text
            Else
                .ValoreBit(i) = "0"
            End If
            .PaginaDATA(i) = risultato.ToString
        End With

        Me.Close()

    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The texts must be loaded first, because CaricaMacroSegment checks items 0 to 7 and those
    ''' items only exist after AggiornaTestiMacroSegment fills the list.
    ''' </summary>
    Private Sub frmSegment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = SceltaIconaForm()
        AggiornaTestiMacroSegment()
        'Cerco se ci sono già delle Impostazioni da caricare.
        CaricaMacroSegment()
    End Sub
    Private Sub CaricaMacroSegment()
        'Procedura che carica le impostazioni del segmento

        'Recupero i dati della macro già esistente, se presenti.
        Dim i As Integer
        Dim articolo As StrutturaPulsante

        If Terminale.Display.ToUpper = "TEXT" Then
            articolo = PaginaText(IdPag).Pulsanti(SelectKey)
        Else
            articolo = PaginaGraph(IdPag).Pulsanti(SelectKey)
        End If
        If FlgSegment = True Then
            i = 0
        Else
            i = 1
        End If

        Dim risultato As Long
        With articolo
            ' An empty slot decodes as 0, which leaves every segment unchecked and selects
            ' F09/F12, NO and NO.
            risultato = If(.PaginaDATA(i) = String.Empty, 0, CInt(.PaginaDATA(i)))
            For c As Integer = 0 To 7
                'Genero Loop da 0 a 7 per controllare chi è true
                If (risultato And 2 ^ c) > 0 Then
                    'Set true 
                    Me.CheckedListBox.SetItemChecked(c, True)
                Else
                    'Set false 
                    Me.CheckedListBox.SetItemChecked(c, False)
                End If
            Next
            'Verifica Flag
            If (risultato And &H100) > 0 Then
                Me.rbButtonsF10F11.Checked = True
            Else
                Me.rbButtonsF09F12.Checked = True
            End If
            If (risultato And &H200) > 0 Then
                Me.rbConsecutiviSI.Checked = True
            Else
                Me.rbConsecutiviNO.Checked = True
            End If
            If (risultato And &H400) > 0 Then
                Me.rbLedPeriodiSI.Checked = True
            Else
                Me.rbLedPeriodiNO.Checked = True
            End If
            ' Setting the text raises TextChanged, so a loaded value above the current maximum is
            ' clamped at once.
            Me.txtDATA.Text = .ValoreBit(i)

        End With

    End Sub
    ''' <summary>
    ''' The title shows text 296 or 297 depending on FlgSegment, and the list always gets exactly
    ''' eight items to match the eight bits.
    ''' </summary>
    Private Sub AggiornaTestiMacroSegment()
        'Carico i testi del form
        Me.Text = ResourcesLang(554) & " : " & If(FlgSegment = True, ResourcesLang(296), ResourcesLang(297))

        Me.Panel1.Text = ResourcesLang(551)
        Me.Panel2.Text = ResourcesLang(552)
        Me.Panel3.Text = ResourcesLang(555)
        Me.Panel4.Text = ResourcesLang(550)
        Me.lblTitolo.Text = ResourcesLang(556)
        Me.rbConsecutiviNO.Text = ResourcesLang(218)
        Me.rbConsecutiviSI.Text = ResourcesLang(217)

        Me.rbLedPeriodiNO.Text = ResourcesLang(218)
        Me.rbLedPeriodiSI.Text = ResourcesLang(217)
        'Carico il CheckedListBox

        CheckedListBox.Items.Clear()
        For i As Integer = 0 To 7
            CheckedListBox.Items.Add(ResourcesLang(553) & " " & (i + 1).ToString)
        Next
        Me.btnAnnulla.Text = ResourcesLang(10)
        Me.btnOK.Text = ResourcesLang(238)
    End Sub

    ''' <summary>
    ''' Selecting all on focus or click lets a typed number replace the old one.
    ''' </summary>
    Private Sub txtDATA_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDATA.GotFocus, txtDATA.Click
        Dim testo As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        testo.SelectAll()
    End Sub

    Private Sub txtDATA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDATA.KeyDown
        'Gestione solo numeri da tastiera e pad numerico

        'Gestione tasti copia e incolla menù rapido
        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then
            'ctrl+C = copy
            'ctrl+V = paste

            Exit Sub

        End If

        ' Any key with a modifier is suppressed, except Ctrl+C and Ctrl+V, which returned above.
        If e.Alt = True Or e.Control = True Or e.Shift = True Then e.SuppressKeyPress = True
        ' Top-row digits (48 to 57), keypad digits (96 to 105) and the editing and arrow keys
        ' pass, and OemMinus is also let through, so a negative value can be typed.
        If Not ((e.KeyCode >= 48 And e.KeyCode <= 57) Or (e.KeyCode >= 96 And e.KeyCode <= 105) Or
           e.KeyCode() = Keys.Back Or
           e.KeyCode() = Keys.Delete Or
           e.KeyCode() = Keys.Home Or
           e.KeyCode() = Keys.End Or
           e.KeyCode() = Keys.Insert Or
           e.KeyCode() = Keys.Left Or
           e.KeyCode() = Keys.Right) _
            And (Not e.KeyCode = Keys.OemMinus) Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtDATA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDATA.TextChanged
        Dim testo As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        'Estraggo l'ultimo numero
        Dim massimoDATA As Long
        ' The maximum is the number that starts 5 characters after the last "DATA" in
        ' Terminale.Data. If that does not parse, the maximum becomes 0 and the error is shown
        ' again on each text change.
        Try
            'Estraggo l'ultimo dato caricato
            massimoDATA = Convert.ToInt32(Terminale.Data.Substring(Terminale.Data.LastIndexOf("DATA") + 5))
        Catch ex As Exception
            massimoDATA = 0
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally
            ' Clamping runs in Finally, so it also runs after a parse error, using a maximum of 0.
            Dim valore As Long
            If Long.TryParse(testo.Text, valore) Then
                'Verifica che il dato digitato non sia maggiore del dato nel file.

                If Convert.ToInt64(testo.Text) < 0 Then
                    ' A negative entry is replaced with "00".
                    testo.Text = "00"
                    testo.SelectAll()
                End If
                ' Replacing the text raises TextChanged again, but the new value is in range, so
                ' this does not repeat.
                If Convert.ToInt64(testo.Text) > massimoDATA Then
                    testo.Text = massimoDATA.ToString
                    testo.SelectAll()
                End If

            End If
        End Try
    End Sub

    ''' <summary>
    ''' Pads short entries to two digits, so "7" becomes "07", while longer values are left
    ''' unchanged.
    ''' </summary>
    Private Sub txtDATA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDATA.LostFocus
        Dim testo As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        'Aggiungo almeno 2 cifre al testo(Poichè il carattere inserito viene interpretato come intero)
        testo.Text = testo.Text.PadLeft(2, "0"c)
    End Sub

End Class
