' Lets the user enter a user ID and a 16-character activation password split across four
' 4-character boxes, checks the pair against a fixed table of IDs, and reports the outcome through
' FlgOK and Sel_Elenco before closing. On load the boxes are filled from My.Settings. Every
' keystroke uppercases the box and refreshes the OK/NO icons through AggiornaImmagini. Option
' Compare Text makes every string "=" and Select Case here case-insensitive, so ID and password
' matching ignores case.
Option Compare Text

Public Class frmActivationCode

    Public Sub New()

        ' Chiamata necessaria per Progettazione Windows Form.
        InitializeComponent()

    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
                                        Handles btnAnnulla.Click

        ' Marks the dialog as cancelled before closing, so FlgOK is False whenever the form closes
        ' this way.
        FlgOK = False

        Me.Close()

    End Sub

    Private Sub btnAttiva_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                                    Handles btnAttiva.Click

        'Controllo USER ID e PassWord
        If Not CheckUserID_Password(txtUserID.Text, txtPass_0.Text & _
                                                    txtPass_1.Text & _
                                                    txtPass_2.Text & _
                                                    txtPass_3.Text) Then
            'errore
            MessageBox.Show(ResourcesLang(712), ResourcesLang(708), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            ' FlgOK and Sel_Elenco are set only on a successful check; on failure the form stays
            ' open and neither is changed.
            FlgOK = True
            Sel_Elenco = txtUserID.Text

            Me.Close()
        End If

    End Sub

    Private Sub btnCancella_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
                                        Handles btnCancella.Click

        ' Each assignment raises the box's TextChanged handler, so the icons are refreshed too;
        ' once the user ID is empty both icons are hidden.
        txtUserID.Text = String.Empty
        txtPass_0.Text = String.Empty
        txtPass_1.Text = String.Empty
        txtPass_2.Text = String.Empty
        txtPass_3.Text = String.Empty
    End Sub

    Private Sub frmActivationCode_Load(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) _
                                           Handles MyBase.Load

        Me.Icon = SceltaIconaForm()

        ' Filling the boxes from settings changes their text, which runs Password_TextChanged and
        ' sets the icons to match the stored credentials.
        AggiornaTestiActivationCode()
    End Sub

    Private Sub AggiornaTestiActivationCode()

        Me.Text = ResourcesLang(708)

        txtUserID.Text = My.Settings.UserID

        ' Only a stored password of exactly 16 characters is split, at offsets 0, 4, 8 and 12, one
        ' 4-character chunk per box. Any other length, including empty, leaves all four boxes
        ' blank rather than partly filled.
        If My.Settings.Password.Length = 16 Then
            txtPass_0.Text = My.Settings.Password.Substring(0, 4)
            txtPass_1.Text = My.Settings.Password.Substring(4, 4)
            txtPass_2.Text = My.Settings.Password.Substring(8, 4)
            txtPass_3.Text = My.Settings.Password.Substring(12, 4)

        Else
            txtPass_0.Text = String.Empty
            txtPass_1.Text = String.Empty
            txtPass_2.Text = String.Empty
            txtPass_3.Text = String.Empty
        End If

        lblTitolo.Text = ResourcesLang(709)
        btnAttiva.Text = ResourcesLang(710)
        btnAnnulla.Text = ResourcesLang(10)
        btnAnnulla.Text = ResourcesLang(10)
        CheckButtonNascondi.Text = ResourcesLang(66)

    End Sub

    Public Sub SalvaPassword()

        ' Writes the same concatenated form that btnAttiva_Click checks, so a later load splits it
        ' back into the same four boxes.
        My.Settings.UserID = txtUserID.Text
        My.Settings.Password = txtPass_0.Text & _
                               txtPass_1.Text & _
                               txtPass_2.Text & _
                               txtPass_3.Text
        My.Settings.Save()

        MessageBox.Show(ResourcesLang(713), ResourcesLang(708), MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Public Function CheckPasswordAttivazione(ByVal UserID As String) As Boolean

        ' And binds tighter than Or, so this reads as FlgENAPassword = False Or (UserID = "KERNEL"
        ' And check). Neither operator short-circuits, so the check runs in every case. The net
        ' result is True whenever FlgENAPassword is False; otherwise it is the same result as the
        ' stored-password check below.
        If FlgENAPassword = False Or UserID = "KERNEL" And CheckUserID_Password(UserID, My.Settings.Password) = True Then
            Return True
        End If

        ' Validates against the password saved in settings, not what is currently typed in the
        ' boxes.
        Return CheckUserID_Password(UserID, My.Settings.Password)

    End Function

    Public Function CheckUserID_Password(ByVal UserIDCheck As String, _
                                         ByVal PassCheck As String) As Boolean

        ' Each listed ID accepts exactly one password. A known ID with a wrong password leaves the
        ' Select without a Return and the function ends with its default Boolean value, False.
        ' Unknown IDs hit Case Else.
        Select Case UserIDCheck

            Case "KERNEL"
                If PassCheck = "PLACEHOLDER00001" Then
                    Return True
                End If

            Case "CLIENTE01"
                If PassCheck = "PLACEHOLDER00002" Then
                    Return True
                End If

            Case "CLIENTE02"
                If PassCheck = "PLACEHOLDER00003" Then
                    Return True
                End If

            Case "CLIENTE03"
                If PassCheck = "PLACEHOLDER00004" Then
                    Return True
                End If

            Case "CLIENTE04"
                If PassCheck = "PLACEHOLDER00005" Then
                    Return True
                End If

            Case "CLIENTE05"
                If PassCheck = "PLACEHOLDER00006" Then
                    Return True
                End If

            Case "CLIENTE06"
                If PassCheck = "PLACEHOLDER00007" Then
                    Return True
                End If

            Case "CLIENTE07"
                If PassCheck = "PLACEHOLDER00008" Then
                    Return True
                End If

            Case "CLIENTE08"
                If PassCheck = "PLACEHOLDER00009" Then
                    Return True
                End If

            Case "CLIENTE09"
                If PassCheck = "PLACEHOLDER00010" Then
                    Return True
                End If

            Case "CLIENTE10"
                If PassCheck = "PLACEHOLDER00011" Then
                    Return True
                End If

            Case "CLIENTE11"
                If PassCheck = "PLACEHOLDER00012" Then
                    Return True
                End If

            Case "CLIENTE12"
                If PassCheck = "PLACEHOLDER00013" Then
                    Return True
                End If

            Case "CLIENTE13"
                If PassCheck = "PLACEHOLDER00014" Then
                    Return True
                End If

            Case "CLIENTE14"
                If PassCheck = "PLACEHOLDER00015" Then
                    Return True
                End If

            Case "CLIENTE15"
                If PassCheck = "PLACEHOLDER00016" Then
                    Return True
                End If

            Case "CLIENTE16"
                If PassCheck = "PLACEHOLDER00017" Then
                    Return True
                End If

            Case "CLIENTE17"
                If PassCheck = "PLACEHOLDER00018" Then
                    Return True
                End If

            Case "CLIENTE18"
                If PassCheck = "PLACEHOLDER00019" Then
                    Return True
                End If

            Case "CLIENTE19"
                If PassCheck = "PLACEHOLDER00020" Then
                    Return True
                End If

            Case "CLIENTE20"
                If PassCheck = "PLACEHOLDER00021" Then
                    Return True
                End If
            Case "CLIENTE21"
                If PassCheck = "PLACEHOLDER00022" Then
                    Return True
                End If

            Case Else
                Return False
        End Select

    End Function

    Private Sub Password_TextChanged(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) _
                                              Handles txtUserID.TextChanged, _
                                                      txtPass_0.TextChanged, _
                                                      txtPass_1.TextChanged, _
                                                      txtPass_2.TextChanged, _
                                                      txtPass_3.TextChanged


        'scrive in maiuscolo senza chiudere la casella e senza rimettere il cursore a
        'inizio come fa la proprietà txtBox.CharacterCasing = CharacterCasing.Upper

            Dim segno As ComponentFactory.Krypton.Toolkit.KryptonTextBox = sender
            ' The caret position is saved because reassigning Text moves the caret. Restoring it
            ' keeps typing at the same spot: with "ab|c", the caret stays after the B in "ABC".
            ' ToUpper keeps the length the same for ordinary letters, so the saved index still
            ' fits.
            Dim n As Integer = segno.SelectionStart
            segno.Text = segno.Text.ToUpper()
            segno.SelectionStart = n

        ' Runs on every change to any of the five boxes, so the icons always reflect the current
        ' input.
        AggiornaImmagini()

    End Sub

    Private Sub AggiornaImmagini()

        ' With no user ID, neither icon is shown, so an empty form shows no verdict at all.
        If txtUserID.Text = String.Empty Then
            picPass_OK.Visible = False
            picPass_NO.Visible = False

        Else

            ' Exactly one of the two icons is visible whenever a user ID is present.
            If CheckUserID_Password(txtUserID.Text, _
                                    txtPass_0.Text & _
                                    txtPass_1.Text & _
                                    txtPass_2.Text & _
                                    txtPass_3.Text) Then
                picPass_OK.Visible = True
                picPass_NO.Visible = False

            Else
                picPass_OK.Visible = False
                picPass_NO.Visible = True
            End If
        End If

    End Sub

    Private Sub CheckButtonNascondi_CheckedChanged(ByVal sender As System.Object, _
                                                   ByVal e As System.EventArgs) _
                                                         Handles CheckButtonNascondi.CheckedChanged

        ' Checked masks the four password boxes together. The user ID box is never masked.
        txtPass_0.UseSystemPasswordChar = CheckButtonNascondi.Checked
        txtPass_1.UseSystemPasswordChar = CheckButtonNascondi.Checked
        txtPass_2.UseSystemPasswordChar = CheckButtonNascondi.Checked
        txtPass_3.UseSystemPasswordChar = CheckButtonNascondi.Checked

    End Sub

End Class
