' Lets the user edit encoder channel settings on a working copy. Load copies each Encoders entry
' into SaveEncoders, shows one enable checkbox and one channel button per entry, and fills the
' channel panel. Every control event then writes only to the copy. OK copies the enable flag,
' mono/bidi mode and both fields back into Encoders before calling AggiornaRisorseAttive, while
' Annulla closes without copying anything. The panel and the handlers index SaveEncoders by
' control Tag values, so those tags must equal channel positions 0 to 3.
Option Compare Text
Option Strict On
Option Explicit On
Imports ComponentFactory.Krypton.Toolkit
Imports System.Drawing.Drawing2D

Public Class frmEncoders

    ''' <summary>
    ''' Holds one entry per Encoders item, in the same order, so a list index is a channel number.
    ''' </summary>
    Public SaveEncoders As List(Of StrutturaEncoders)

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click


        ' Relies on SaveEncoders having been built in Load with the same count as Encoders.
        For IdxOut As Integer = 0 To Encoders.Count - 1

            With Encoders(IdxOut)

                .EnaChEnco = SaveEncoders(IdxOut).EnaChEnco
                .MonoBidi = SaveEncoders(IdxOut).MonoBidi
                ' Field has two slots: index 0 is the address and index 1 is the preset, matching
                ' the Tag values of the two edit buttons.
                For IdxIn As Integer = 0 To 1
                    .Field(IdxIn) = SaveEncoders(IdxOut).Field(IdxIn)
                Next
            End With

        Next

        ' Runs after the copy-back so it sees the edited values.
        AggiornaRisorseAttive()

        Me.Close()

    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub frmEncoders_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Me.Icon = SceltaIconaForm()

        AggiornaTestiEncoders()

        SaveEncoders = New List(Of StrutturaEncoders)

        SaveEncoders.Clear()

        Dim arrKchk() As KryptonCheckBox = New KryptonCheckBox() _
            {chkAttiva_Ch0, chkAttiva_Ch1, chkAttiva_Ch2, chkAttiva_Ch3}

        Dim arrKchkEnco() As KryptonCheckButton = New KryptonCheckButton() _
            {chkEnco_Ch0, chkEnco_Ch1, chkEnco_Ch2, chkEnco_Ch3}

        ' All four control pairs start hidden, and only positions that have an Encoders entry are
        ' shown again, so Encoders is expected to hold at most four entries.
        For IdChEnco As Integer = 0 To 3

            arrKchk(IdChEnco).Visible = False
            arrKchkEnco(IdChEnco).Visible = False
        Next

        For IdxOut As Integer = 0 To Encoders.Count - 1

            SaveEncoders.Add(New StrutturaEncoders)

            With SaveEncoders(IdxOut)

                .EnaChEnco = Encoders(IdxOut).EnaChEnco
                .MonoBidi = Encoders(IdxOut).MonoBidi
                For IdxIn As Integer = 0 To 1
                    .Field(IdxIn) = Encoders(IdxOut).Field(IdxIn)
                Next

                ' Setting Checked can fire Attiva_CheckedChanged, which writes into
                ' SaveEncoders(IdxOut), so the entry must already be added by this point.
                arrKchk(IdxOut).Checked = .EnaChEnco
                arrKchk(IdxOut).Visible = True

                arrKchkEnco(IdxOut).Visible = True
            End With
        Next


        ' per visualizzare tutto
        chkEnco_Ch0.Checked = True

        CaricaCanaleEnco(CInt(CheckSetCanali.CheckedButton.Tag))

    End Sub
    Private Sub AggiornaTestiEncoders()

        Me.Text = ResourcesLang(1090)
        btnAnnulla.Text = ResourcesLang(10)

        Dim arrKchk() As KryptonCheckBox = New KryptonCheckBox() _
            {chkAttiva_Ch0, chkAttiva_Ch1, chkAttiva_Ch2, chkAttiva_Ch3}

        Dim arrKchkEnco() As KryptonCheckButton = New KryptonCheckButton() _
            {chkEnco_Ch0, chkEnco_Ch1, chkEnco_Ch2, chkEnco_Ch3}

        For IdChEnco As Integer = 0 To 3

            arrKchk(IdChEnco).Text = ResourcesLang(1068) & " " & IdChEnco.ToString
            arrKchkEnco(IdChEnco).Text = ResourcesLang(1069) & " " & IdChEnco.ToString
        Next

        lblAddress.Text = ResourcesLang(272) & " [LONG] :"
        btnModificaAddress.Text = ResourcesLang(100)
        btnModificaPreset.Text = ResourcesLang(100)

        rbMono.Text = ResourcesLang(1091)
        rbBidi.Text = ResourcesLang(1092)

    End Sub

    ''' <summary>
    ''' Reads the working copy rather than Encoders, so unsaved edits stay visible when switching
    ''' between channels.
    ''' </summary>
    Private Sub CaricaCanaleEnco(ByVal IdChEnco As Integer)


        If Not Me.SaveEncoders Is Nothing _
           AndAlso Me.SaveEncoders.Count > 0 Then ' ho risorse caricate in aree risorse di memoria

        Else

            ' non dovrebbe succedere perchè caricano un defalut di risorse vuoto all'inizio ma non si está mai sicuri

            Exit Sub

        End If

        HeaderGroupCanale.ValuesPrimary.Heading = ResourcesLang(1070) & " " & IdChEnco.ToString

        With Me.SaveEncoders(IdChEnco)


            ' Changing rbMono fires rbMono_CheckedChanged, which stores the same value back into
            ' the entry of the checked channel.
            rbMono.Checked = .MonoBidi
            rbBidi.Checked = Not .MonoBidi

            lblDataAddress.Text = TrovaValIniDATA_ENCO(0, IdChEnco)
            lblRealAddress.Text = .Field(0)

            lblDataPreset.Text = TrovaValIniDATA_ENCO(1, IdChEnco)
            lblRealPreset.Text = .Field(1)


            lblInfoSysMono.Text = ResourcesLang(710) & " : " & TrovaValIniSYS_ENCO(0, IdChEnco)
            ' EncoInputs holds a 14-character block per channel, and underscores are shown as
            ' Separatore. For channel 2 the mono input is Substring(28,6), and bidi adds
            ' Substring(35,6).
            lblInpMono.Text = ": " & Terminale.EncoInputs.Substring((14 * IdChEnco), 6).Replace("_", Separatore)

            lblInfoSysBidi.Text = ResourcesLang(710) & " : " & TrovaValIniSYS_ENCO(1, IdChEnco)
            lblInpBidi.Text = ": " & (Terminale.EncoInputs.Substring((14 * IdChEnco), 6) _
                                      & " - " _
                                      & Terminale.EncoInputs.Substring((14 * IdChEnco) + 7, 6)).Replace("_", Separatore)


        End With

    End Sub

    Private Sub CheckSetCanali_CheckedButtonChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckSetCanali.CheckedButtonChanged

        CaricaCanaleEnco(CInt(CheckSetCanali.CheckedButton.Tag))

    End Sub

    ''' <summary>
    ''' The clicked button's Tag (0 or 1) selects both the label and the Field slot.
    ''' </summary>
    Private Sub Modifica_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnModificaAddress.Click, btnModificaPreset.Click

        Dim arrKlbl() As KryptonLabel = New KryptonLabel() _
            {lblRealAddress, lblRealPreset}

        Dim Kbtn As KryptonButton = CType(sender, KryptonButton)

        ' ParamSelect and FlgParamRisorsa pass input to frmParametroFB, and FlgOK and ParamSelect
        ' carry its result back.
        ParamSelect = arrKlbl(CInt(Kbtn.Tag)).Text

        FlgParamRisorsa = 1

        frmParametroFB.ShowDialog()

        ' A cancelled dialog or an empty result leaves the label and the copy unchanged.
        If FlgOK And ParamSelect <> String.Empty Then

            arrKlbl(CInt(Kbtn.Tag)).Text = ParamSelect

            SaveEncoders(CInt(CheckSetCanali.CheckedButton.Tag)).Field(CInt(Kbtn.Tag)) = ParamSelect

        End If

    End Sub


    Private Sub Attiva_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAttiva_Ch0.CheckedChanged, chkAttiva_Ch1.CheckedChanged, chkAttiva_Ch2.CheckedChanged, chkAttiva_Ch3.CheckedChanged

        Dim chkAttiva As KryptonCheckBox = CType(sender, KryptonCheckBox)

        ' Each checkbox Tag is its channel index into SaveEncoders.
        SaveEncoders(CInt(chkAttiva.Tag)).EnaChEnco = chkAttiva.Checked

    End Sub

    Private Sub rbMono_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbMono.CheckedChanged

        If Not Me.SaveEncoders Is Nothing _
            AndAlso Me.SaveEncoders.Count > 0 Then ' ho risorse caricate in aree risorse di memoria

        Else

            ' non dovrebbe succedere perchè caricano un defalut di risorse vuoto all'inizio ma non si está mai sicuri

            Exit Sub

        End If

        ' Only rbMono is handled, so the stored value is rbMono's state and a bidi selection is
        ' stored as False.
        SaveEncoders(CInt(CheckSetCanali.CheckedButton.Tag)).MonoBidi = Me.rbMono.Checked

    End Sub

End Class
