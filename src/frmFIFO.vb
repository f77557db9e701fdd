' Lets the user edit the start data and size of three FIFOs (0, 1 and S), kept in the
' TmpTerm.FIFO_Data and TmpTerm.FIFO_Size arrays at indexes 0, 1 and 2. Load copies the arrays
' into the text boxes, sets the texts for the current language and then attaches the input
' handlers. While typing, each box takes only digit keys and is clamped to a range on every
' change. OK writes the boxes back into TmpTerm; Cancel closes without writing. Option Compare
' Text makes the Select Case on control names case-insensitive.
Option Compare Text

Public Class frmFIFO

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()


    End Sub

    ''' <summary>
    ''' Closing here leaves TmpTerm exactly as it was loaded.
    ''' </summary>
    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Fifo
        TmpTerm.FIFO_Data(0) = txtIniDATA_0.Text
        TmpTerm.FIFO_Data(1) = txtIniDATA_1.Text
        ' The S box maps to index 2, matching the order used in frmFIFO_Load.
        TmpTerm.FIFO_Data(2) = txtIniDATA_S.Text

        ' Fifo
        TmpTerm.FIFO_Size(0) = txtDimFIFO_0.Text
        TmpTerm.FIFO_Size(1) = txtDimFIFO_1.Text
        TmpTerm.FIFO_Size(2) = txtDimFIFO_S.Text
        Me.Close()

    End Sub

    ''' <summary>
    ''' The boxes are filled before SetupEventHandlers runs, so these assignments raise no clamping
    ''' in Controls_TextChanged.
    ''' </summary>
    Private Sub frmFIFO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Cambio l'icona del Terminale nella Form di Setup
        Me.Icon = SceltaIconaForm()

        ' Fifo
        txtIniDATA_0.Text = TmpTerm.FIFO_Data(0)
        txtIniDATA_1.Text = TmpTerm.FIFO_Data(1)
        txtIniDATA_S.Text = TmpTerm.FIFO_Data(2)

        ' Fifo
        txtDimFIFO_0.Text = TmpTerm.FIFO_Size(0)
        txtDimFIFO_1.Text = TmpTerm.FIFO_Size(1)
        txtDimFIFO_S.Text = TmpTerm.FIFO_Size(2)

        ' Aggiorno i Testi nel Form
        AggiornaTestiFifo()
        SetupEventHandlers()


    End Sub

    Private Sub AggiornaTestiFifo()
        ' Testi del Form sono aggiornati alla lingua corrente

        Me.Text = ResourcesLang.Item(1338)

        ' The FIFO title text is reused with " n.0" and " n.1" appended.
        lblFifo_0.Text = ResourcesLang.Item(1338) & " n.0"
        lblFifo_1.Text = ResourcesLang.Item(1338) & " n.1"
        lblTitolo.Text = ResourcesLang.Item(1341)
        btnAnnulla.Text = ResourcesLang.Item(10)
        lblIniDATA_0.Text = ResourcesLang.Item(1333)
        lblIniDATA_1.Text = ResourcesLang.Item(1333)
        lblIniDATA_S.Text = ResourcesLang.Item(1333)
        lblDimFIFO_0.Text = ResourcesLang.Item(1334)
        lblDimFIFO_1.Text = ResourcesLang.Item(1334)
        lblDimFIFO_S.Text = ResourcesLang.Item(1334)

    End Sub


    ''' <summary>
    ''' When a start-data box loses focus, a one-character value is padded to two digits, e.g. "7"
    ''' becomes "07". That assignment raises Controls_TextChanged, which can still clamp it, e.g. to
    ''' "0" when the maximum is 0.
    ''' </summary>
    Private Sub CheckDataWrEnable(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    txtIniDATA_0.LostFocus, txtIniDATA_1.LostFocus, txtIniDATA_S.LostFocus

        ' Comando da condizionare solo se modificato (Fatto un Enable per ora)
        Dim TmpText As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)

        If TmpText.Text.Length = 1 Then

            TmpText.Text = "0" & TmpText.Text

        End If

    End Sub

    ''' <summary>
    ''' Only the first child of each group box is searched. Text boxes found there, or one panel or
    ''' group box deeper, are wired; deeper ones are not.
    ''' </summary>
    Private Sub SetupEventHandlers()
        ' Imposta gli eventi per tutti i Controlli della Form

        For Each grp As ComponentFactory.Krypton.Toolkit.KryptonGroupBox In
            {GroupBoxWF_Setup, GroupBoxWS_Setup}


            For Each ctrl As Control In grp.Controls(0).Controls


                If TypeOf (ctrl) Is ComponentFactory.Krypton.Toolkit.KryptonTextBox Then
                    AggiungiEventiTextBox(ctrl)

                ElseIf TypeOf ctrl Is ComponentFactory.Krypton.Toolkit.KryptonPanel Then
                    For Each ctrl_panel As Control In ctrl.Controls
                        If TypeOf (ctrl_panel) Is ComponentFactory.Krypton.Toolkit.KryptonTextBox Then
                            AggiungiEventiTextBox(ctrl_panel)
                        End If
                    Next
                ElseIf TypeOf ctrl Is ComponentFactory.Krypton.Toolkit.KryptonGroupBox Then
                    For Each ctrl_panel As Control In ctrl.Controls(0).Controls
                        If TypeOf (ctrl_panel) Is ComponentFactory.Krypton.Toolkit.KryptonTextBox Then
                            AggiungiEventiTextBox(ctrl_panel)
                        End If
                    Next
                End If

            Next
        Next


    End Sub


    ''' <summary>
    ''' Each call adds another set of handlers, so a box wired twice would run each handler twice.
    ''' </summary>
    Private Sub AggiungiEventiTextBox(ByVal Ctrl As System.Windows.Forms.Control)
        Dim TmpText As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(Ctrl, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        AddHandler Ctrl.GotFocus, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.Click, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.TextChanged, AddressOf Controls_TextChanged
        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown


    End Sub
    ''' <summary>
    ''' Focus and click both select the whole text, so typing replaces the value.
    ''' </summary>
    Private Sub Controls_GotFocus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Seleziono tutto il contenuto della ComboBox o Textbox
        Dim TmpText As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        TmpText.SelectAll()


    End Sub
    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim MyText As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)


        ' Copia e Incolla
        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then
            Exit Sub
        End If


        ' Any other Alt, Ctrl or Shift combination is suppressed, and the digit test below cannot
        ' undo it.
        If e.Alt Or e.Control Or e.Shift Then
            e.SuppressKeyPress = True

        End If

        ' Solo Numeri

        If Not (CInt(e.KeyCode) >= 48 AndAlso CInt(e.KeyCode) <= 57 OrElse CInt(e.KeyCode) >= 96 AndAlso CInt(e.KeyCode) <= 105 OrElse e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Home OrElse e.KeyCode = Keys.End OrElse e.KeyCode = Keys.Insert OrElse e.KeyCode = Keys.Left OrElse e.KeyCode = Keys.Right) Then
            e.SuppressKeyPress = True

        End If

    End Sub

    Private Sub Controls_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim MyText As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)

        Try

            ' Setting "0" re-enters this handler, which runs a nested clamp before the outer one
            ' goes on.
            If MyText.Text = String.Empty Then MyText.Text = "0"

            Select Case MyText.Name
                Case "txtIniDATA_0", "txtIniDATA_1",
                    "txtIniDATA_S"
                    ' Start data ranges from 0 to the number read from Terminale.Data, five
                    ' characters after the last "DATA". For example, "DATA 512" gives a maximum of
                    ' 512. Without Plc the only allowed value is 0.
                    MinValueText = 0

                    If Terminale.Plc Then

                        MaxValueText = Convert.ToInt32(Terminale.Data.Substring(Terminale.Data.LastIndexOf("DATA") + 5))
                    Else

                        MaxValueText = 0
                    End If

                Case Else
                    ' Every other box wired by SetupEventHandlers is a size, limited to 1 to 1000.
                    MinValueText = 1
                    MaxValueText = 1000


            End Select

        Catch ex As Exception
            ' If the number cannot be read, the maximum falls to 0, and the Finally block still
            ' clamps using it.
            MaxValueText = 0
            MessageBox.Show(ex.Message, ResourcesLang.Item(112), MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            ' Non-numeric text becomes the minimum, then the value is clamped, e.g. "1500" in a
            ' size box becomes "1000" and "0" becomes "1". Each replacement raises this handler
            ' again.
            Dim Valore As Integer
            If Not Integer.TryParse(MyText.Text, Valore) Then MyText.Text = MinValueText.ToString

            If Integer.TryParse(MyText.Text, Valore) AndAlso Valore < MinValueText Then MyText.Text = MinValueText.ToString

            If Integer.TryParse(MyText.Text, Valore) AndAlso Valore > MaxValueText Then MyText.Text = MaxValueText.ToString

        End Try

    End Sub

    ''' <summary>
    ''' These hold the range for the box being checked, set again on each text change before the
    ''' Finally block reads them.
    ''' </summary>
    Dim MinValueText As Integer
    Dim MaxValueText As Integer


End Class
