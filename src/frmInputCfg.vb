' Edits how the terminal's four serial inputs are split between synchronous pairs and asynchronous
' inputs, along with the per-channel bit timings and input counts and the optional REER mode on
' COM 1. On load the form decodes the four-character Terminale.ConfigSerialInp string and sets the
' combo boxes from it. Its third character is a hex bit mask of the asynchronous inputs (bit k for
' INP_k) and its fourth gives the synchronous mode; OK rebuilds that string from the combos and
' copies the text box values back into Terminale. Two refresh routines keep the dependent combo
' lists and group box visibility consistent: changing a parent combo rebuilds the child lists,
' while changing a child only refreshes visibility. Handlers wired at load let the numeric text
' boxes take only digits and clamp their values, and Option Compare Text makes every string
' comparison here case-insensitive.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit


Public Class frmInputCfg

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Builds ConfigSerialInp as "00", then one hex mask character for the asynchronous inputs,
    ''' then one synchronous mode character ("0" none, "1" INP_0&amp;INP_1, "2" INP_2&amp;INP_3, "3"
    ''' all four). It then copies timings and counts into Terminale; the form closes only when the
    ''' chosen combination passes the overlap checks.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim Hex1 As Integer

        Terminale.ConfigSerialInp = "00"
        ' No synchronous inputs, so all four inputs are free for asynchronous use.
        If cmbInpSerSincroni.SelectedIndex = 0 Then
            ' The cmbInpSerAsincroni index is the number of asynchronous inputs (its items are "0"
            ' to "4"), and the mask gets that many bits set.
            Select Case cmbInpSerAsincroni.SelectedIndex
                Case 0 'SLAVE
                    Terminale.ConfigSerialInp &= "0"
                Case 1 'REER
                    ' A single input sets bit 2^index, so INP_3 (index 3) gives 8 and Hex writes
                    ' "8"; Math.Pow returns a Double that is converted implicitly to Integer.
                    Hex1 = Math.Pow(2, cmbIngresso_1.SelectedIndex)
                    Terminale.ConfigSerialInp &= Hex(Hex1)
                Case 2 'INVE
                    ' Two inputs: each value adds the bits of the listed pair in the order the
                    ' items are built in AggiornaVisualizzazioneIngressiAsincroni, e.g. index 4
                    ' "INP_1 + INP_3" is 2 + 8 = 10, written "A".
                    Select Case cmbIngresso_1.SelectedIndex
                        Case 0 : Hex1 = 3
                        Case 1 : Hex1 = 5
                        Case 2 : Hex1 = 9
                        Case 3 : Hex1 = 6
                        Case 4 : Hex1 = 10
                        Case 5 : Hex1 = 12
                    End Select
                    Terminale.ConfigSerialInp &= Hex(Hex1)
                Case 3 'MITS
                    ' Three inputs: 7 is INP_0+INP_1+INP_2, 11 ("B") is INP_0+INP_1+INP_3, 13
                    ' ("D") is INP_0+INP_2+INP_3, and 14 ("E") is INP_1+INP_2+INP_3.
                    Select Case cmbIngresso_1.SelectedIndex
                        Case 0 : Hex1 = 7
                        Case 1 : Hex1 = 11
                        Case 2 : Hex1 = 13
                        Case 3 : Hex1 = 14
                    End Select
                    Terminale.ConfigSerialInp &= Hex(Hex1)
                Case 4 'OMRO 
                    ' Four inputs set every bit, giving "F".
                    Terminale.ConfigSerialInp &= "F"
            End Select
            ' Mode character "0" means no synchronous inputs, e.g. two asynchronous inputs on
            ' INP_0 + INP_1 give "0030".
            Terminale.ConfigSerialInp &= "0"
        ElseIf cmbInpSerSincroni.SelectedIndex = 1 Then
            ' With a synchronous pair only 0 to 2 asynchronous inputs are offered, so counts 3 and
            ' 4 cannot arise here.
            Select Case cmbInpSerAsincroni.SelectedIndex
                Case 0 'SLAVE
                    Terminale.ConfigSerialInp &= "0"
                Case 1 'REER
                    ' Rejects a single asynchronous input that overlaps the synchronous pair: pair
                    ' INP_0&INP_1 (cmbIngresso_0 index 0) forbids INP_0 and INP_1 (index < 2), and
                    ' pair INP_2&INP_3 forbids INP_2 and INP_3.
                    If (cmbIngresso_0.SelectedIndex = 0 And cmbIngresso_1.SelectedIndex < 2) Or (cmbIngresso_0.SelectedIndex = 1 And cmbIngresso_1.SelectedIndex >= 2) Then
                        MessageBox.Show(ResourcesLang(1191), ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        ' Returns without closing, so the user can correct the selection.
                        Exit Sub
                    End If
                    Hex1 = Math.Pow(2, cmbIngresso_1.SelectedIndex)
                    Terminale.ConfigSerialInp &= Hex(Hex1)
                Case 2 'INVE
                    ' Two asynchronous inputs must be exactly the two the pair leaves free: pair
                    ' INP_0&INP_1 accepts only index 5 (INP_2 + INP_3), and pair INP_2&INP_3
                    ' accepts only index 0 (INP_0 + INP_1).
                    If (cmbIngresso_0.SelectedIndex = 0 And cmbIngresso_1.SelectedIndex < 5) Or (cmbIngresso_0.SelectedIndex = 1 And cmbIngresso_1.SelectedIndex > 0) Then
                        MessageBox.Show(ResourcesLang(1191), ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If

                    Select Case cmbIngresso_1.SelectedIndex
                        Case 0 : Hex1 = 3
                        Case 1 : Hex1 = 5
                        Case 2 : Hex1 = 9
                        Case 3 : Hex1 = 6
                        Case 4 : Hex1 = 10
                        Case 5 : Hex1 = 12
                    End Select
                    Terminale.ConfigSerialInp &= Hex(Hex1)
            End Select
            ' Mode "1" stands for pair INP_0&INP_1 and "2" for INP_2&INP_3; frmInputCfg_Load
            ' decodes the same values.
            If cmbIngresso_0.SelectedIndex = 0 Then
                Terminale.ConfigSerialInp &= "1"
            Else
                Terminale.ConfigSerialInp &= "2"
            End If
        Else
            ' All four inputs are synchronous and none are left for asynchronous use, giving
            ' "0003".
            Terminale.ConfigSerialInp &= "03"
        End If

        ' The text box contents have already been clamped by Controls_TextChanged: 0 to 255 for
        ' timings and 1 to 8 for counts.
        Terminale.SerInpTim(0) = cmbSerInpTim_0.Text
        Terminale.SerInpTim(1) = cmbSerInpTim_1.Text
        Terminale.SerInpTim(2) = cmbSerInpTim_2.Text
        Terminale.SerInpTim(3) = cmbSerInpTim_3.Text
        Terminale.SerInpTim(4) = cmbSerInpTim_4.Text
        Terminale.SerInpTim(5) = cmbSerInpTim_5.Text

        Terminale.SerInpNum(0) = cmbSerInpNum_0.Text
        Terminale.SerInpNum(1) = cmbSerInpNum_1.Text
        Terminale.SerInpNum(2) = cmbSerInpNum_2.Text
        Terminale.SerInpNum(3) = cmbSerInpNum_3.Text
        Terminale.SerInpNum(4) = cmbSerInpNum_4.Text
        Terminale.SerInpNum(5) = cmbSerInpNum_5.Text

        ' REER on COM 1 exists only in program version 1. Ticked, it stores protocol REER at 57600
        ' baud; unticked, it stores SLAVE at 115200; the offset text is stored as PlcArea in both
        ' cases.
        If VERSIONE_PROGRAMMA = 1 Then
            Terminale.SerialiSet(1).Protocollo = If(chkEnaCom1Reer.Checked = False, "SLAVE", "REER")
            Terminale.SerialiSet(1).Baud = If(chkEnaCom1Reer.Checked = False, "115200", "57600") 'Baud per il Reer
            Terminale.SerialiSet(1).PlcArea = txtOffsetCom1Reer.Text
        End If
        Me.Close()

    End Sub
    ''' <summary>
    ''' Closes without writing anything to Terminale, since only btnOK_Click copies values back.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Handlers are wired before the text boxes are filled, so loaded timing and count values go
    ''' through the same clamping as typed ones.
    ''' </summary>
    Private Sub frmInputCfg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim stringa, stringa1, stringa2 As String

        Me.Icon = SceltaIconaForm()

        SetupEventHandlers()
        AggiornaTestiInputCfg() 'multilingua

        ' The COM 1 REER group is shown only for program version 1.
        GroupBoxOffsetSerReer.Visible = If(VERSIONE_PROGRAMMA = 1, True, False)
        If VERSIONE_PROGRAMMA = 1 Then
            ' Any protocol other than SLAVE ticks the box, and a PlcArea of "None" is shown as 0.
            chkEnaCom1Reer.Checked = If(Terminale.SerialiSet(1).Protocollo = "SLAVE", False, True)
            lblOffset.Visible = chkEnaCom1Reer.Checked
            txtOffsetCom1Reer.Visible = chkEnaCom1Reer.Checked
            txtOffsetCom1Reer.Text = If(Terminale.SerialiSet(1).PlcArea = "None", "0", Terminale.SerialiSet(1).PlcArea)
        End If

        cmbSerInpTim_0.Text = Terminale.SerInpTim(0).ToString
        cmbSerInpTim_1.Text = Terminale.SerInpTim(1).ToString
        cmbSerInpTim_2.Text = Terminale.SerInpTim(2).ToString
        cmbSerInpTim_3.Text = Terminale.SerInpTim(3).ToString
        cmbSerInpTim_4.Text = Terminale.SerInpTim(4).ToString
        cmbSerInpTim_5.Text = Terminale.SerInpTim(5).ToString

        cmbSerInpNum_0.Text = Terminale.SerInpNum(0).ToString
        cmbSerInpNum_1.Text = Terminale.SerInpNum(1).ToString
        cmbSerInpNum_2.Text = Terminale.SerInpNum(2).ToString
        cmbSerInpNum_3.Text = Terminale.SerInpNum(3).ToString
        cmbSerInpNum_4.Text = Terminale.SerInpNum(4).ToString
        cmbSerInpNum_5.Text = Terminale.SerInpNum(5).ToString

        ' Only a four-character string is decoded; any other length falls back to no synchronous
        ' and no asynchronous inputs.
        If Terminale.ConfigSerialInp.Length = 4 Then
            stringa = Terminale.ConfigSerialInp.Substring(3, 1)
            ' The fourth character gives the synchronous mode. Each branch calls
            ' AggiornaVisualizzazioneIngressiSincroni explicitly because SelectedIndexChanged does
            ' not fire when the index already has that value. The call must come before
            ' cmbIngresso_0 is set, since it refills that list.
            If stringa = "0" Then
                cmbInpSerSincroni.SelectedIndex = 0
                AggiornaVisualizzazioneIngressiSincroni(True)
            ElseIf stringa = "1" Then
                cmbInpSerSincroni.SelectedIndex = 1
                AggiornaVisualizzazioneIngressiSincroni(True)
                cmbIngresso_0.SelectedIndex = 0
            ElseIf stringa = "2" Then
                cmbInpSerSincroni.SelectedIndex = 1
                AggiornaVisualizzazioneIngressiSincroni(True)
                cmbIngresso_0.SelectedIndex = 1
            ElseIf stringa = "3" Then
                ' With all four inputs synchronous none are left for asynchronous use, so the
                ' count is fixed at 0 and locked.
                cmbInpSerSincroni.SelectedIndex = 2
                AggiornaVisualizzazioneIngressiSincroni(True)
                cmbInpSerAsincroni.SelectedIndex = 0
                cmbInpSerAsincroni.Enabled = False
            End If

            ' The third character is the asynchronous mask, and its number of set bits picks the
            ' count: "A" (1010) has two bits, so index 2. "F" and any unlisted character fall to
            ' four inputs.
            stringa1 = Terminale.ConfigSerialInp.Substring(2, 1)
            If stringa1 = "0" Then
                cmbInpSerAsincroni.SelectedIndex = 0
            ElseIf stringa1 = "1" Or stringa1 = "2" Or stringa1 = "4" Or stringa1 = "8" Then
                cmbInpSerAsincroni.SelectedIndex = 1
            ElseIf stringa1 = "3" Or stringa1 = "5" Or stringa1 = "9" Or stringa1 = "6" Or stringa1 = "A" Or stringa1 = "C" Then
                cmbInpSerAsincroni.SelectedIndex = 2
            ElseIf stringa1 = "7" Or stringa1 = "B" Or stringa1 = "D" Or stringa1 = "E" Then
                cmbInpSerAsincroni.SelectedIndex = 3
            Else
                cmbInpSerAsincroni.SelectedIndex = 4
            End If
            ' Rebuilds cmbIngresso_1 for the chosen count before the combination index is set
            ' below.
            AggiornaVisualizzazioneIngressiAsincroni(True)

            'SETTA PARAMETRI OMRON,MITSUBISHI,INVER,REER
            stringa2 = Terminale.ConfigSerialInp.Substring(2, 1)
            ' Maps the mask back to its position in the list for that count, the reverse of the
            ' table in btnOK_Click. For example, "00C1" gives pair INP_0&INP_1 with two
            ' asynchronous inputs at index 5, "INP_2 + INP_3". Masks "0" and "F" match no branch,
            ' so the first item stays selected.
            If stringa2 = "1" Then
                cmbIngresso_1.SelectedIndex = 0
            ElseIf stringa2 = "2" Then
                cmbIngresso_1.SelectedIndex = 1
            ElseIf stringa2 = "4" Then
                cmbIngresso_1.SelectedIndex = 2
            ElseIf stringa2 = "8" Then
                cmbIngresso_1.SelectedIndex = 3
            ElseIf stringa2 = "3" Then
                cmbIngresso_1.SelectedIndex = 0
            ElseIf stringa2 = "5" Then
                cmbIngresso_1.SelectedIndex = 1
            ElseIf stringa2 = "9" Then
                cmbIngresso_1.SelectedIndex = 2
            ElseIf stringa2 = "6" Then
                cmbIngresso_1.SelectedIndex = 3
            ElseIf stringa2 = "A" Then
                cmbIngresso_1.SelectedIndex = 4
            ElseIf stringa2 = "C" Then
                cmbIngresso_1.SelectedIndex = 5
            ElseIf stringa2 = "7" Then
                cmbIngresso_1.SelectedIndex = 0
            ElseIf stringa2 = "B" Then
                cmbIngresso_1.SelectedIndex = 1
            ElseIf stringa2 = "D" Then
                cmbIngresso_1.SelectedIndex = 2
            ElseIf stringa2 = "E" Then
                cmbIngresso_1.SelectedIndex = 3
            End If
        Else
            ' Default when nothing valid is stored: no synchronous and no asynchronous inputs,
            ' with both dependent lists rebuilt.
            cmbInpSerSincroni.SelectedIndex = 0
            AggiornaVisualizzazioneIngressiSincroni(True)
            cmbInpSerAsincroni.SelectedIndex = 0
            AggiornaVisualizzazioneIngressiAsincroni(True)
        End If

    End Sub

    ''' <summary>
    ''' Fills captions from ResourcesLang by numeric key for the current language; all six bit
    ''' duration labels share one key, and so do all six input count labels.
    ''' </summary>
    Private Sub AggiornaTestiInputCfg()

        Me.Text = ResourcesLang(1185) 'CONFIGURAZIONE INGRESSI SERIALI
        lblTitolo.Text = ResourcesLang(1185) 'CONFIGURAZIONE INGRESSI SERIALI

        chkEnaCom1Reer.Text = ResourcesLang(215) & " COM 1"
        lblNumInpSerSincroni.Text = ResourcesLang(1187) 'Numero di Ingressi Seriali Sincroni
        lblNumInpSerAsincroni.Text = ResourcesLang(1189) 'Numero Ingressi Seriali Asincroni

        GroupBoxInpSerSinc1.Text = ResourcesLang(1186) & " IN_0+IN_1"
        GroupBoxInpSerSinc2.Text = ResourcesLang(1186) & " IN_2+IN_3"

        GroupBoxInpSerAsinc1.Text = ResourcesLang(1188) & " INP_0"
        GroupBoxInpSerAsinc2.Text = ResourcesLang(1188) & " INP_1"
        GroupBoxInpSerAsinc3.Text = ResourcesLang(1188) & " INP_2"
        GroupBoxInpSerAsinc4.Text = ResourcesLang(1188) & " INP_3"

        lblSerInpTim_0.Text = ResourcesLang(1190) & " :" 'Durata Bit [ms]
        lblSerInpTim_1.Text = ResourcesLang(1190) & " :" 'Durata Bit [ms]
        lblSerInpTim_2.Text = ResourcesLang(1190) & " :" 'Durata Bit [ms]
        lblSerInpTim_3.Text = ResourcesLang(1190) & " :" 'Durata Bit [ms]
        lblSerInpTim_4.Text = ResourcesLang(1190) & " :" 'Durata Bit [ms]
        lblSerInpTim_5.Text = ResourcesLang(1190) & " :" 'Durata Bit [ms]

        lblSerInpNum_0.Text = ResourcesLang(1192) & " :" 'Numero di Ingressi
        lblSerInpNum_1.Text = ResourcesLang(1192) & " :" 'Numero di Ingressi
        lblSerInpNum_2.Text = ResourcesLang(1192) & " :" 'Numero di Ingressi
        lblSerInpNum_3.Text = ResourcesLang(1192) & " :" 'Numero di Ingressi
        lblSerInpNum_4.Text = ResourcesLang(1192) & " :" 'Numero di Ingressi
        lblSerInpNum_5.Text = ResourcesLang(1192) & " :" 'Numero di Ingressi

        btnAnnulla.Text = ResourcesLang(10) 'Annulla

    End Sub

    ''' <summary>
    ''' The offset label and box are shown only while REER on COM 1 is ticked.
    ''' </summary>
    Private Sub chkEnaCom1Reer_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkEnaCom1Reer.CheckedChanged

        lblOffset.Visible = chkEnaCom1Reer.Checked
        txtOffsetCom1Reer.Visible = chkEnaCom1Reer.Checked

    End Sub

    ''' <summary>
    ''' Walks the first child container of each of the six group boxes and wires every
    ''' KryptonTextBox it finds at that level. It also reaches boxes inside a nested KryptonPanel or
    ''' inside the first child of a nested KryptonGroupBox, but none deeper. It is called once from
    ''' load; a second run would attach each handler again.
    ''' </summary>
    Private Sub SetupEventHandlers()
        For Each Ctrl As Control In GroupBoxInpSerSinc1.Controls(0).Controls
            If TypeOf Ctrl Is KryptonTextBox Then
                AggiungiEventiTextBox(Ctrl)
            ElseIf TypeOf Ctrl Is KryptonPanel Then
                For Each Ctrl2 As Control In Ctrl.Controls
                    If TypeOf Ctrl2 Is KryptonTextBox Then
                        AggiungiEventiTextBox(Ctrl2)
                    End If
                Next
            ElseIf TypeOf Ctrl Is KryptonGroupBox Then
                For Each Ctrl3 As Control In Ctrl.Controls(0).Controls
                    If TypeOf Ctrl3 Is KryptonTextBox Then
                        AggiungiEventiTextBox(Ctrl3)
                    End If
                Next
            End If


        Next

        For Each Ctrl As Control In GroupBoxInpSerSinc2.Controls(0).Controls
            If TypeOf Ctrl Is KryptonTextBox Then
                AggiungiEventiTextBox(Ctrl)
            ElseIf TypeOf Ctrl Is KryptonPanel Then
                For Each Ctrl2 As Control In Ctrl.Controls
                    If TypeOf Ctrl2 Is KryptonTextBox Then
                        AggiungiEventiTextBox(Ctrl2)
                    End If
                Next
            ElseIf TypeOf Ctrl Is KryptonGroupBox Then
                For Each Ctrl3 As Control In Ctrl.Controls(0).Controls
                    If TypeOf Ctrl3 Is KryptonTextBox Then
                        AggiungiEventiTextBox(Ctrl3)
                    End If
                Next
            End If
        Next

        For Each Ctrl As Control In GroupBoxInpSerAsinc1.Controls(0).Controls
            If TypeOf Ctrl Is KryptonTextBox Then
                AggiungiEventiTextBox(Ctrl)
            ElseIf TypeOf Ctrl Is KryptonPanel Then
                For Each Ctrl2 As Control In Ctrl.Controls
                    If TypeOf Ctrl2 Is KryptonTextBox Then
                        AggiungiEventiTextBox(Ctrl2)
                    End If
                Next
            ElseIf TypeOf Ctrl Is KryptonGroupBox Then
                For Each Ctrl3 As Control In Ctrl.Controls(0).Controls
                    If TypeOf Ctrl3 Is KryptonTextBox Then
                        AggiungiEventiTextBox(Ctrl3)
                    End If
                Next
            End If
        Next

        For Each Ctrl As Control In GroupBoxInpSerAsinc2.Controls(0).Controls
            If TypeOf Ctrl Is KryptonTextBox Then
                AggiungiEventiTextBox(Ctrl)
            ElseIf TypeOf Ctrl Is KryptonPanel Then
                For Each Ctrl2 As Control In Ctrl.Controls
                    If TypeOf Ctrl2 Is KryptonTextBox Then
                        AggiungiEventiTextBox(Ctrl2)
                    End If
                Next
            ElseIf TypeOf Ctrl Is KryptonGroupBox Then
                For Each Ctrl3 As Control In Ctrl.Controls(0).Controls
                    If TypeOf Ctrl3 Is KryptonTextBox Then
                        AggiungiEventiTextBox(Ctrl3)
                    End If
                Next
            End If
        Next

        For Each Ctrl As Control In GroupBoxInpSerAsinc3.Controls(0).Controls
            If TypeOf Ctrl Is KryptonTextBox Then
                AggiungiEventiTextBox(Ctrl)
            ElseIf TypeOf Ctrl Is KryptonPanel Then
                For Each Ctrl2 As Control In Ctrl.Controls
                    If TypeOf Ctrl2 Is KryptonTextBox Then
                        AggiungiEventiTextBox(Ctrl2)
                    End If
                Next
            ElseIf TypeOf Ctrl Is KryptonGroupBox Then
                For Each Ctrl3 As Control In Ctrl.Controls(0).Controls
                    If TypeOf Ctrl3 Is KryptonTextBox Then
                        AggiungiEventiTextBox(Ctrl3)
                    End If
                Next
            End If
        Next

        For Each Ctrl As Control In GroupBoxInpSerAsinc4.Controls(0).Controls
            If TypeOf Ctrl Is KryptonTextBox Then
                AggiungiEventiTextBox(Ctrl)
            ElseIf TypeOf Ctrl Is KryptonPanel Then
                For Each Ctrl2 As Control In Ctrl.Controls
                    If TypeOf Ctrl2 Is KryptonTextBox Then
                        AggiungiEventiTextBox(Ctrl2)
                    End If
                Next
            ElseIf TypeOf Ctrl Is KryptonGroupBox Then
                For Each Ctrl3 As Control In Ctrl.Controls(0).Controls
                    If TypeOf Ctrl3 Is KryptonTextBox Then
                        AggiungiEventiTextBox(Ctrl3)
                    End If
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Attaches the shared select-all, digit filter and range clamp handlers to one text box; those
    ''' handlers treat the sender as a KryptonTextBox.
    ''' </summary>
    Private Sub AggiungiEventiTextBox(ByVal Ctrl As Control)
        Dim TextBox As KryptonTextBox

        TextBox = Ctrl

        '***** CALL DEGLI EVENTS PRINCIPALI *****)
        AddHandler Ctrl.GotFocus, AddressOf Controls_GotFocus_Click 'RICHIAMA L'EVENTO GotFocus DALLA FUNCTION Controls_GotFocus_Click
        AddHandler Ctrl.Click, AddressOf Controls_GotFocus_Click 'RICHIAMA L'EVENTO Click DALLA FUNCTION Controls_GotFocus_Click
        AddHandler Ctrl.TextChanged, AddressOf Controls_TextChanged 'RICHIAMA L'EVENTO TextChanged DALLA FUNCTION Controls_TextChanged
        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown 'RICHIAMA L'EVENTO KeyDown DALLA FUNCTION Controls_KeyDown
    End Sub

    Private Sub Controls_GotFocus_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Textbox As KryptonTextBox
        Textbox = sender

        ' Selecting the whole value on focus or click lets a newly typed number replace it.
        Textbox.SelectAll()
    End Sub

    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) 'IMPEDISCE ALL' UTENTE DI SCRIVERE NELLE TEXTBOX LETTERE E CARATTERI SPECIALI

        'ABILITA I TASTI CTRL-C CTRL-V
        If e.Control = True And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then
            'NON FARE NULLA ACCETTA CTRL-C E CTRL-V
        Else
            ' Any other Alt, Ctrl or Shift combination is dropped, so shifted symbols on the digit
            ' keys cannot be typed.
            If e.Alt = True OrElse e.Control = True OrElse e.Shift = True Then
                e.SuppressKeyPress = True
            End If

            ' Only top-row digits, keypad digits and the listed editing and cursor keys get
            ' through; the minus key is blocked, so no negative value can be typed.
            If Not ((e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9) OrElse (e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Home Or e.KeyCode = Keys.End Or e.KeyCode = Keys.Insert Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right)) Then
                e.SuppressKeyPress = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Keeps a box inside a range chosen by its name: timings 0 to 255 and counts 1 to 8, while
    ''' boxes with other names keep Min and Max at 0. Writing Text here raises TextChanged again,
    ''' and that second pass finds the value in range and stops. For example, "300" in a timing box
    ''' becomes "255", and an emptied count box becomes "0" and then "1".
    ''' </summary>
    Private Sub Controls_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim TextBox As KryptonTextBox
        Dim Max, Min As Integer
        TextBox = sender

        Try
            ' Empty text is first turned into "0"; the minimum check below then raises it to Min.
            If TextBox.Text = String.Empty Then
                TextBox.Text = "0"
            End If

            Select Case TextBox.Name
                Case "cmbSerInpTim_0", "cmbSerInpTim_1", "cmbSerInpTim_2", "cmbSerInpTim_3", "cmbSerInpTim_4", "cmbSerInpTim_5"
                    Min = 0 : Max = 255
                Case "cmbSerInpNum_0", "cmbSerInpNum_1", "cmbSerInpNum_2", "cmbSerInpNum_3", "cmbSerInpNum_4", "cmbSerInpNum_5"
                    Min = 1 : Max = 8
            End Select

        Catch ex As Exception
            Max = 0
            MessageBox.Show(ex.Message(), ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Dim Valore As Integer
            'Check above minimum
            If Not Integer.TryParse(TextBox.Text, Valore) OrElse Valore < Min Then
                TextBox.Text = Min.ToString()

            End If
            'Check below maximum
            If Integer.TryParse(TextBox.Text, Valore) AndAlso Valore > Max Then
                TextBox.Text = Max.ToString()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' A new asynchronous count rebuilds the combination list and selects its first entry.
    ''' </summary>
    Private Sub cmbInpSerAsincroni_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbInpSerAsincroni.SelectedIndexChanged
        AggiornaVisualizzazioneIngressiAsincroni(True)
    End Sub
    ''' <summary>
    ''' A new combination only refreshes visibility, because rebuilding the list would reset the
    ''' selection to the first item.
    ''' </summary>
    Private Sub cmbIngresso_1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbIngresso_1.SelectedIndexChanged
        AggiornaVisualizzazioneIngressiAsincroni(False)
    End Sub

    ''' <summary>
    ''' When FlgUpdate is True, refills cmbIngresso_1 with the input combinations for the current
    ''' count and selects the first one. In both modes each INP_k group box is shown only when the
    ''' selected combination text contains "INP_k".
    ''' </summary>
    Private Sub AggiornaVisualizzazioneIngressiAsincroni(ByVal FlgUpdate As Boolean)

        If FlgUpdate Then
            cmbIngresso_1.Items.Clear()
            ' The count minus one picks the list, so 1 to 4 inputs map to cases 0 to 3; a count of
            ' 0 gives -1, which matches no case and leaves the list empty.
            Select Case cmbInpSerAsincroni.SelectedIndex - 1
                Case 0 'REER
                    cmbIngresso_1.Items.Add("INP_0")
                    cmbIngresso_1.Items.Add("INP_1")
                    cmbIngresso_1.Items.Add("INP_2")
                    cmbIngresso_1.Items.Add("INP_3")
                    cmbIngresso_1.SelectedIndex = 0
                    cmbIngresso_1.Visible = True
                Case 1 'INVE
                    cmbIngresso_1.Items.Add("INP_0 + INP_1")
                    cmbIngresso_1.Items.Add("INP_0 + INP_2")
                    cmbIngresso_1.Items.Add("INP_0 + INP_3")
                    cmbIngresso_1.Items.Add("INP_1 + INP_2")
                    cmbIngresso_1.Items.Add("INP_1 + INP_3")
                    cmbIngresso_1.Items.Add("INP_2 + INP_3")
                    cmbIngresso_1.SelectedIndex = 0
                    cmbIngresso_1.Visible = True
                Case 2 'MITS
                    cmbIngresso_1.Items.Add("INP_0 + INP_1 + INP_2")
                    cmbIngresso_1.Items.Add("INP_0 + INP_1 + INP_3")
                    cmbIngresso_1.Items.Add("INP_0 + INP_2 + INP_3")
                    cmbIngresso_1.Items.Add("INP_1 + INP_2 + INP_3")
                    cmbIngresso_1.SelectedIndex = 0
                    cmbIngresso_1.Visible = True
                Case 3 'OMRON 
                    cmbIngresso_1.Items.Add("INP_0 + INP_1 + INP_2 + INP_3")
                    cmbIngresso_1.SelectedIndex = 0
                    cmbIngresso_1.Visible = True
            End Select
            ' The combination combo is hidden when there are no asynchronous inputs.
            cmbIngresso_1.Visible = If(cmbInpSerAsincroni.SelectedIndex = 0, False, True)
        End If


        ' For example, "INP_0 + INP_2" shows groups 1 and 3, and a count of 0 hides all four.
        GroupBoxInpSerAsinc1.Visible = If(cmbInpSerAsincroni.SelectedIndex > 0 And cmbIngresso_1.Text.Contains("INP_0"), True, False)
        GroupBoxInpSerAsinc2.Visible = If(cmbInpSerAsincroni.SelectedIndex > 0 And cmbIngresso_1.Text.Contains("INP_1"), True, False)
        GroupBoxInpSerAsinc3.Visible = If(cmbInpSerAsincroni.SelectedIndex > 0 And cmbIngresso_1.Text.Contains("INP_2"), True, False)
        GroupBoxInpSerAsinc4.Visible = If(cmbInpSerAsincroni.SelectedIndex > 0 And cmbIngresso_1.Text.Contains("INP_3"), True, False)

    End Sub

    Private Sub cmbInpSerSincroni_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbInpSerSincroni.SelectedIndexChanged
        AggiornaVisualizzazioneIngressiSincroni(True)
    End Sub

    ''' <summary>
    ''' A new synchronous pair only refreshes which synchronous group box is shown.
    ''' </summary>
    Private Sub cmbIngresso_0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbIngresso_0.SelectedIndexChanged
        AggiornaVisualizzazioneIngressiSincroni(False)
    End Sub

    ''' <summary>
    ''' When FlgUpdate is True, refills the pair list for the synchronous mode and rebuilds the
    ''' asynchronous count list to match: 0 to 4 with no synchronous inputs, 0 to 2 with one pair,
    ''' and locked with all four. It then resets the count to 0, whose SelectedIndexChanged also
    ''' rebuilds cmbIngresso_1.
    ''' </summary>
    Private Sub AggiornaVisualizzazioneIngressiSincroni(ByVal FlgUpdate As Boolean)
        Dim k As Integer

        If FlgUpdate Then
            cmbIngresso_0.Items.Clear()

            Select Case cmbInpSerSincroni.SelectedIndex
                Case 0 'INGRESSI SINCRONI NON ABILITATI
                    cmbInpSerAsincroni.Items.Clear()
                    For k = 0 To 4
                        cmbInpSerAsincroni.Items.Add(k.ToString)
                    Next
                    cmbInpSerAsincroni.Enabled = True
                Case 1 'ABILITATI SOLO IN_0+IN_1 E IN_2+IN_3
                    cmbIngresso_0.Items.Add("INP_0 & INP_1")
                    cmbIngresso_0.Items.Add("INP_2 & INP_3")
                    cmbIngresso_0.SelectedIndex = 0
                    cmbInpSerAsincroni.Items.Clear()
                    For k = 0 To 2
                        cmbInpSerAsincroni.Items.Add(k.ToString)
                    Next
                    cmbInpSerAsincroni.Enabled = True
                ' The count list is not refilled here; it stays disabled, and its index is set to
                ' 0 below.
                Case 2 'ABILITATI SOLO IN_0+IN_1+IN_2+IN_3
                    cmbIngresso_0.Items.Add("INP_0 & INP_1 + INP_2 & INP_3")
                    cmbIngresso_0.SelectedIndex = 0
                    cmbInpSerAsincroni.Enabled = False
            End Select
            ' Gives the count list a valid selection again after it has been refilled, since a
            ' cleared list has no selection.
            cmbInpSerAsincroni.SelectedIndex = 0
            cmbIngresso_0.Visible = If(cmbInpSerSincroni.SelectedIndex = 0, False, True)

        End If

        ' In mode 1 only the group of the selected pair is shown, e.g. pair index 1 (INP_2 &
        ' INP_3) shows the second group; mode 2 shows both.
        GroupBoxInpSerSinc1.Visible = If(cmbInpSerSincroni.SelectedIndex = 2 Or (cmbInpSerSincroni.SelectedIndex = 1 And cmbIngresso_0.SelectedIndex = 0), True, False)
        GroupBoxInpSerSinc2.Visible = If(cmbInpSerSincroni.SelectedIndex = 2 Or (cmbInpSerSincroni.SelectedIndex = 1 And cmbIngresso_0.SelectedIndex = 1), True, False)

    End Sub

End Class
