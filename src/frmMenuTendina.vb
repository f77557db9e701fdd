' Edits a drop-down menu of up to six titles, each with up to eight rows, where each row is one
' macro entry in SelObj.KeyTouch at index (title − 1) × 8 + row. Choosing another row or title
' first writes the on-screen fields back into the entry being left with SalvaMacro, then fills
' them from the new entry with CaricaMacro. SelTitolo and SelRiga record which entry is on screen,
' while FlgOnLoad and FlgCambioTitolo keep the radio-button handlers from saving during loading or
' a title switch already under way. VisualizzaOggetti fits the parameter fields to the chosen
' macro, and the count combos enable only as many titles and rows as chosen. Option Compare Text
' makes the = and <> string tests case-insensitive; StartsWith is not affected by it.
Option Compare Text
Imports System.Math
Partial Public Class frmMenuTendina
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' TxtTitolo and NumRef hold the results of TrovaValoriSottomenu: the title text and the
    ''' 0-based index of its row-count combo.
    ''' </summary>
    Private TxtTitolo As String
    Private NumRef As Integer
    ''' <summary>
    ''' Title (1–6) whose entries are on screen. It is set only in AggiornaNumeroSottomenu, so
    ''' during a title change it still names the old title until that method runs.
    ''' </summary>
    Private SelTitolo As Integer
    ''' <summary>
    ''' Object whose KeyTouch entries are edited; while it is Nothing the row and title handlers
    ''' return at once.
    ''' </summary>
    Private SelObj As StrutturaOggetto
    ''' <summary>
    ''' 0-based row (0–7) within the current title; the title offset is added only inside SalvaMacro
    ''' and CaricaMacro.
    ''' </summary>
    Private SelRiga As Integer
    ''' <summary>
    ''' True only while rbTitolo_CheckedChanged runs AggiornaNumeroSottomenu, so a forced jump back
    ''' to row 1 does not save again.
    ''' </summary>
    Private FlgCambioTitolo As Boolean

    Friend WithEvents rbTastieraStandard As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbTastieraCirillico As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents PanelRighe As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents rbRiga1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents txtTesto As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtValoreBitP As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmbPortaCOMP As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbIndPLCP As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbMacroP As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblValoreBitP As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPaginaDATAP As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbComMacPrintP As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents txtPaginaDATAP As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents GroupBoxMenuTendina As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents txtTitolo6 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtTitolo5 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtTitolo4 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtTitolo3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtTitolo2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtTitolo1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmbNumSotto1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbNumSotto6 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblNumSotto6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbNumSotto5 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblNumSotto5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbNumSotto4 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblNumSotto4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbNumSotto3 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblNumSotto3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbNumSotto2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblNumSotto2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbNumElementi As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblNumSotto1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents rbTitolo6 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbTitolo5 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbTitolo4 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbTitolo3 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbTitolo2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbTitolo1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton

    ''' <summary>
    ''' Writes the editor fields into one KeyTouch entry. With FlgUseSelTitolo False the checked
    ''' title radio picks the block; with True the SelTitolo field does, because after a title click
    ''' the radios already show the new title while the fields still hold the old one.
    ''' </summary>
    Private Sub SalvaMacro(ByVal SelRiga As Integer, ByVal FlgUseSelTitolo As Boolean)
        Dim StrApp As StrutturaPulsanteTouch

        Try

            ' The title adds an offset of (title − 1) × 8; e.g. title 3, row 2 gives 16 + 2 = 18.
            If (FlgUseSelTitolo = False AndAlso Me.rbTitolo1.Checked = True) OrElse (FlgUseSelTitolo = True AndAlso SelTitolo = 1) Then
                SelRiga = 0 + SelRiga
            ElseIf (FlgUseSelTitolo = False AndAlso Me.rbTitolo2.Checked = True) OrElse (FlgUseSelTitolo = True AndAlso SelTitolo = 2) Then
                SelRiga = 8 + SelRiga
            ElseIf (FlgUseSelTitolo = False AndAlso Me.rbTitolo3.Checked = True) OrElse (FlgUseSelTitolo = True AndAlso SelTitolo = 3) Then
                SelRiga = 16 + SelRiga
            ElseIf (FlgUseSelTitolo = False AndAlso Me.rbTitolo4.Checked = True) OrElse (FlgUseSelTitolo = True AndAlso SelTitolo = 4) Then
                SelRiga = 24 + SelRiga
            ElseIf (FlgUseSelTitolo = False AndAlso Me.rbTitolo5.Checked = True) OrElse (FlgUseSelTitolo = True AndAlso SelTitolo = 5) Then
                SelRiga = 32 + SelRiga
            Else
                ' Title 6, and any SelTitolo outside 1–5 (including its initial 0), lands in the
                ' block starting at 40.
                SelRiga = 40 + SelRiga
            End If

            StrApp = SelObj.KeyTouch(SelRiga)

            'SALVA DATI
            '------------------------------------------------------------------------------------

            If cmbComMacPrintP.SelectedIndex < 0 Then cmbComMacPrintP.SelectedIndex = 0
            ' Empty inputs are stored as "0" and a missing print choice as the first item, so the
            ' entry never receives an empty value from these fields.
            If txtPaginaDATAP.Text = String.Empty Then txtPaginaDATAP.Text = "0"
            If txtValoreBitP.Text = String.Empty Then txtValoreBitP.Text = "0"

            'Array macro
            '------------------------------------------------------------------------------------
            StrApp.TextMenu(SelLang) = txtTesto.Text
            StrApp.Macro(0) = cmbMacroP.Text
            ' For MAC_SEGMENT, PaginaDATA and ValoreBit keep whatever the entry already held.
            If cmbMacroP.Text <> "MAC_SEGMENT" Then
                If cmbMacroP.Text.StartsWith("MAC_PRINT") Then
                    ' Print macros store the 1-based combo position as the page: selected index 2
                    ' is saved as "3".
                    StrApp.PaginaDATA(0) = (cmbComMacPrintP.SelectedIndex + 1).ToString
                Else
                    StrApp.PaginaDATA(0) = txtPaginaDATAP.Text
                End If
                StrApp.ValoreBit(0) = txtValoreBitP.Text
            End If
            ' Address, port, text and macro name are written for every macro type, and both flags
            ' are reset to False on each save.
            StrApp.IndPLC(0) = cmbIndPLCP.Text
            StrApp.PortaCOM(0) = cmbPortaCOMP.Text
            StrApp.StatoLed = False
            StrApp.Trasparente = False

            StrApp = Nothing

        Catch ex As Exception

            ' Any failure shows the message, sets FlgOK to False and closes the form.
            MessageBox.Show(ex.Message, (ResourcesLang(112)), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Fills the editor fields from the entry at the checked title's offset plus SelRiga, using the
    ''' same 8-row blocks as SalvaMacro.
    ''' </summary>
    Private Sub CaricaMacro(ByVal SelRiga As Integer)
        Dim StrApp As StrutturaPulsanteTouch

        Try

            If Me.rbTitolo1.Checked = True Then
                SelRiga = 0 + SelRiga
            ElseIf Me.rbTitolo2.Checked = True Then
                SelRiga = 8 + SelRiga
            ElseIf Me.rbTitolo3.Checked = True Then
                SelRiga = 16 + SelRiga
            ElseIf Me.rbTitolo4.Checked = True Then
                SelRiga = 24 + SelRiga
            ElseIf Me.rbTitolo5.Checked = True Then
                SelRiga = 32 + SelRiga
            Else
                SelRiga = 40 + SelRiga
            End If

            StrApp = SelObj.KeyTouch(SelRiga)

            'CARICA DATI
            '------------------------------------------------------------------------------------

            txtTesto.Text = StrApp.TextMenu(SelLang)

            ' The macro name is set before the other fields, because changing the selection runs
            ' VisualizzaOggetti, which resets page, bit and print choice to their defaults;
            ' loading them afterwards keeps the stored values.
            cmbMacroP.Text = StrApp.Macro(0)
            If cmbMacroP.Text.StartsWith("MAC_PRINT") Then
                ' Inverse of the save: page "3" selects index 2, and a page of 0 or less falls
                ' back to index 0. A non-numeric page makes CInt throw into the Catch below.
                cmbComMacPrintP.SelectedIndex = CInt(StrApp.PaginaDATA(0)) - 1
                If cmbComMacPrintP.SelectedIndex < 0 Then cmbComMacPrintP.SelectedIndex = 0
            Else
                txtPaginaDATAP.Text = StrApp.PaginaDATA(0)
            End If
            ' The bit value is loaded for every macro, even when its field is hidden.
            txtValoreBitP.Text = StrApp.ValoreBit(0)
            cmbIndPLCP.Text = StrApp.IndPLC(0)
            cmbPortaCOMP.Text = StrApp.PortaCOM(0)

            StrApp = Nothing

        Catch ex As Exception

            MessageBox.Show(ex.Message, (ResourcesLang(112)), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Each change of macro rebuilds which parameter fields are shown and their labels.
    ''' </summary>
    Private Sub CambioMacroSelezionata(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMacroP.SelectedIndexChanged
        Dim ComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        ComboBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonComboBox)
        VisualizzaOggetti()
    End Sub

    ''' <summary>
    ''' Looks up the chosen macro in ElencoMacro, whose entries read "NAME=N,label,label,…": the
    ''' digit N after "=" is the number of parameters (1 shows the page field, 2 also shows the bit
    ''' field), followed by comma-separated labels.
    ''' </summary>
    Private Sub VisualizzaOggetti()
        Dim NumSeparatori As Integer
        Dim SepA As Integer
        Dim SepB As Integer
        Dim i As Integer
        Dim MyLista As List(Of String)
        MyLista = New List(Of String)
        MyLista.Clear()
        ' Fields are reset before the lookup, so switching macro always starts from "0" and the
        ' first print choice.
        txtPaginaDATAP.Text = "0"
        txtValoreBitP.Text = "0"
        cmbComMacPrintP.SelectedIndex = 0

        'carica elenco
        For Each StrApp As String In ElencoMacro

            ' With no macro chosen, the method returns after the reset and leaves field visibility
            ' unchanged.
            If cmbMacroP.Text = String.Empty Then Exit Sub

            ' The name before "=" is compared case-insensitively; every entry needs an "="
            ' followed by a digit, otherwise Substring or ToInt32 throws here.
            SepA = StrApp.IndexOf("=")
            If cmbMacroP.Text = StrApp.Substring(0, SepA) Then

                If cmbMacroP.Text.StartsWith("MAC_PRINT") Then
                    txtPaginaDATAP.Visible = False
                    cmbComMacPrintP.Visible = True
                Else
                    ' Print macros replace the page text box with the print combo; the label still
                    ' follows the parameter count.
                    txtPaginaDATAP.Visible = If(Convert.ToInt32(StrApp.Substring(SepA + 1, 1)) >= 1, True, False)
                    cmbComMacPrintP.Visible = False
                End If
                lblPaginaDATAP.Visible = If(Convert.ToInt32(StrApp.Substring(SepA + 1, 1)) >= 1, True, False)

                lblValoreBitP.Visible = If(Convert.ToInt32(StrApp.Substring(SepA + 1, 1)) >= 2, True, False)
                txtValoreBitP.Visible = If(Convert.ToInt32(StrApp.Substring(SepA + 1, 1)) >= 2, True, False)

                ' Labels are collected by walking from one comma to the next: for
                ' "X=2,a,b,c,d,e,f" the list becomes "a :" … "f :", the last one taken up to the
                ' end of the string.
                NumSeparatori = Convert.ToInt32(StrApp.Substring(SepA + 1, 1))
                If NumSeparatori >= 1 Then
                    i = 0
                    Do
                        SepA = StrApp.IndexOf(",", i)
                        SepB = StrApp.IndexOf(",", SepA + 1)
                        If SepB < 0 Then
                            MyLista.Add(StrApp.Substring(SepA + 1) + " :")
                        Else
                            MyLista.Add(StrApp.Substring(SepA + 1, SepB - SepA - 1) + " :")
                        End If
                        i = SepA + 1
                    Loop While SepB >= 0
                    ' The page label is taken at position LinguaPC and the bit label three
                    ' positions later; with LinguaPC 1 the example above gives "b :" and "e :".
                    lblPaginaDATAP.Text = MyLista(My.Settings.LinguaPC)
                    If NumSeparatori >= 2 Then lblValoreBitP.Text = MyLista(My.Settings.LinguaPC + 3)
                End If
                ' Only the first matching entry is used.
                Exit For

            End If

        Next

    End Sub

    Private Sub Riga_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRiga1.CheckedChanged, rbRiga2.CheckedChanged, rbRiga3.CheckedChanged, rbRiga4.CheckedChanged, rbRiga5.CheckedChanged, rbRiga6.CheckedChanged, rbRiga7.CheckedChanged, rbRiga8.CheckedChanged
        Dim rbRiga As ComponentFactory.Krypton.Toolkit.KryptonRadioButton

        ' A row switch raises this event for the row unchecked and the row checked; only the
        ' checked one acts.
        If SelObj Is Nothing Then Exit Sub
        If FlgOnLoad Then Exit Sub
        rbRiga = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonRadioButton)

        If rbRiga.Checked = True Then
            ' SelRiga still points at the row being left, so it is saved before the row number is
            ' updated. Tags are 1-based and SelRiga is 0-based.
            ' During a title change the row being left was already saved under the old title.
            If Not FlgCambioTitolo Then SalvaMacro(SelRiga, False)
            SelRiga = CType(rbRiga.Tag, Integer) - 1
            CaricaMacro(SelRiga)
        End If
    End Sub

    Private Sub frmMenuGraph_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The shortcuts work only when Terminale.SetCaratteri is 1: F1 and F2 switch keyboard
        ' mode, F7 opens the Cyrillic table and F11 opens the help topic.
        If Terminale.SetCaratteri = 1 Then
            Select Case e.KeyCode

                Case System.Windows.Forms.Keys.F1
                    Me.rbTastieraStandard.Checked = True

                Case System.Windows.Forms.Keys.F2
                    Me.rbTastieraCirillico.Checked = True

                Case System.Windows.Forms.Keys.F7
                    btnTastCirillico_Click(sender, e)

                Case System.Windows.Forms.Keys.F11
                    Try
                        Help.ShowHelp(Me, (NomeFileHelp), HelpNavigator.Topic, "DROPDOWNMENU1.htm")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, (ResourcesLang(112)), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

            End Select
        End If

    End Sub

    Private Sub txtTesto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTesto.KeyPress
        If Me.rbTastieraCirillico.Checked = True Then
            Dim ch As Integer
            ' In Cyrillic mode each typed character code is remapped by Converti_Cirillico before
            ' the text box receives it.
            ch = Converti_Cirillico(Asc(e.KeyChar))
            e.KeyChar = Chr(ch)
        End If
    End Sub

    ''' <summary>
    ''' Both keyboard radios share this handler, so a switch runs it twice; each run saves the mode
    ''' (0 standard, 1 Cyrillic) and refreshes the status strip.
    ''' </summary>
    Private Sub rbTastieraStandard_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTastieraStandard.CheckedChanged, rbTastieraCirillico.CheckedChanged
        If rbTastieraStandard.Checked = True Then
            My.Settings.Tastiera = 0
        End If
        If rbTastieraCirillico.Checked = True Then
            My.Settings.Tastiera = 1
        End If
        My.Settings.Save()
        AggiornaStatusStripMain()
    End Sub
    Private Sub btnTastCirillico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTastCirillico.Click
        frmTabellaCirillico.Show()
    End Sub

    Private Sub cmbNumSotto_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNumSotto1.SelectedIndexChanged, cmbNumSotto2.SelectedIndexChanged, cmbNumSotto3.SelectedIndexChanged, cmbNumSotto4.SelectedIndexChanged, cmbNumSotto5.SelectedIndexChanged, cmbNumSotto6.SelectedIndexChanged
        AggiornaNumeroSottomenu()
    End Sub

    ''' <summary>
    ''' Fires for the title unchecked and the title checked. The first run saves the on-screen row
    ''' under SelTitolo, still the old title; AggiornaNumeroSottomenu then moves SelTitolo to the
    ''' checked title. Any later run saves and reloads the same new entry.
    ''' </summary>
    Private Sub rbTitolo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTitolo1.CheckedChanged, rbTitolo2.CheckedChanged, rbTitolo3.CheckedChanged, rbTitolo4.CheckedChanged, rbTitolo5.CheckedChanged, rbTitolo6.CheckedChanged
        If SelObj Is Nothing Then Exit Sub
        If FlgOnLoad Then Exit Sub

        SalvaMacro(SelRiga, True)
        FlgCambioTitolo = True
        ' Finally clears the flag even if updating the rows fails, so later row clicks save again.
        Try
            AggiornaNumeroSottomenu()
        Finally
            FlgCambioTitolo = False
        End Try
        CaricaMacro(SelRiga)
    End Sub

    ''' <summary>
    ''' Enables only the rows within the current title's count and sets SelTitolo to that title.
    ''' Because the assignment is inside the loop, SelTitolo changes only when PanelRighe holds a
    ''' radio button.
    ''' </summary>
    Private Sub AggiornaNumeroSottomenu()
        For Each Controllo As Control In PanelRighe.Controls
            If TypeOf Controllo Is ComponentFactory.Krypton.Toolkit.KryptonRadioButton Then
                Dim rb As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
                rb = CType(Controllo, ComponentFactory.Krypton.Toolkit.KryptonRadioButton)
                Dim LimMenu As Integer = 0
                If rbTitolo1.Checked = True Then
                    ' Combo index 3 gives LimMenu 4, so rows tagged 5 to 8 are disabled; rows are
                    ' disabled, not hidden.
                    LimMenu = cmbNumSotto1.SelectedIndex + 1
                    SelTitolo = 1
                ElseIf rbTitolo2.Checked = True Then
                    LimMenu = cmbNumSotto2.SelectedIndex + 1
                    SelTitolo = 2
                ElseIf rbTitolo3.Checked = True Then
                    LimMenu = cmbNumSotto3.SelectedIndex + 1
                    SelTitolo = 3
                ElseIf rbTitolo4.Checked = True Then
                    LimMenu = cmbNumSotto4.SelectedIndex + 1
                    SelTitolo = 4
                ElseIf rbTitolo5.Checked = True Then
                    LimMenu = cmbNumSotto5.SelectedIndex + 1
                    SelTitolo = 5
                Else
                    LimMenu = cmbNumSotto6.SelectedIndex + 1
                    SelTitolo = 6
                End If

                rb.Enabled = If(CType(rb.Tag, Integer) > LimMenu, False, True)
                ' A checked row that falls outside the count moves the selection to row 1, which
                ' runs Riga_CheckedChanged and loads that row.
                If rb.Checked = True And rb.Enabled = False Then
                    rbRiga1.Checked = True
                End If
            End If
        Next

    End Sub


    ''' <summary>
    ''' Leaves title text and row-count index for 0-based title j in TxtTitolo and NumRef instead of
    ''' returning them; any j other than 0–4 reads title 6.
    ''' </summary>
    Public Sub TrovaValoriSottomenu(ByVal j As Integer)
        If j = 0 Then
            TxtTitolo = txtTitolo1.Text
            NumRef = cmbNumSotto1.SelectedIndex
        ElseIf j = 1 Then
            TxtTitolo = txtTitolo2.Text
            NumRef = cmbNumSotto2.SelectedIndex
        ElseIf j = 2 Then
            TxtTitolo = txtTitolo3.Text
            NumRef = cmbNumSotto3.SelectedIndex
        ElseIf j = 3 Then
            TxtTitolo = txtTitolo4.Text
            NumRef = cmbNumSotto4.SelectedIndex
        ElseIf j = 4 Then
            TxtTitolo = txtTitolo5.Text
            NumRef = cmbNumSotto5.SelectedIndex
        Else
            TxtTitolo = txtTitolo6.Text
            NumRef = cmbNumSotto6.SelectedIndex
        End If
    End Sub

    Private Sub cmbNumElementi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNumElementi.SelectedIndexChanged
        AggiornaNumeroElementi()
    End Sub
    ''' <summary>
    ''' Shows and enables only the first (selected index + 1) titles, together with their text
    ''' boxes, labels and row-count combos.
    ''' </summary>
    Private Sub AggiornaNumeroElementi()
        For Each Controllo As Control In GroupBoxMenuTendina.Panel.Controls
            If TypeOf Controllo Is ComponentFactory.Krypton.Toolkit.KryptonRadioButton Then
                Dim rb As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
                rb = CType(Controllo, ComponentFactory.Krypton.Toolkit.KryptonRadioButton)
                ' Selected index 2 keeps titles tagged 1 to 3 and hides titles 4 to 6.
                rb.Enabled = If(CType(rb.Tag, Integer) > cmbNumElementi.SelectedIndex + 1, False, True)
                rb.Visible = rb.Enabled
                ' Hiding the checked title checks title 1, which runs rbTitolo_CheckedChanged to
                ' save the old entry and load the new one.
                If rb.Checked = True And rb.Enabled = False Then
                    rbTitolo1.Checked = True
                End If
            End If
        Next

        ' Visibility of the companion controls is copied from the radios only after the loop has
        ' updated them.
        txtTitolo1.Visible = rbTitolo1.Enabled
        txtTitolo2.Visible = rbTitolo2.Enabled
        txtTitolo3.Visible = rbTitolo3.Enabled
        txtTitolo4.Visible = rbTitolo4.Enabled
        txtTitolo5.Visible = rbTitolo5.Enabled
        txtTitolo6.Visible = rbTitolo6.Enabled

        lblNumSotto1.Visible = rbTitolo1.Enabled
        lblNumSotto2.Visible = rbTitolo2.Enabled
        lblNumSotto3.Visible = rbTitolo3.Enabled
        lblNumSotto4.Visible = rbTitolo4.Enabled
        lblNumSotto5.Visible = rbTitolo5.Enabled
        lblNumSotto6.Visible = rbTitolo6.Enabled

        cmbNumSotto1.Visible = rbTitolo1.Enabled
        cmbNumSotto2.Visible = rbTitolo2.Enabled
        cmbNumSotto3.Visible = rbTitolo3.Enabled
        cmbNumSotto4.Visible = rbTitolo4.Enabled
        cmbNumSotto5.Visible = rbTitolo5.Enabled
        cmbNumSotto6.Visible = rbTitolo6.Enabled

    End Sub

End Class
