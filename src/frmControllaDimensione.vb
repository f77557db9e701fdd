' Shows how much of a terminal's program memory and page memory the compiled output uses, read
' from S-record files in the compiled directory. On load it reads the start addresses and maximum
' sizes from Terminale.Memoria and picks the program file. AnalizzaFileDimensione then scans the
' records into the shared fields MaxProg and MaxPage. CalcolaDimensioni turns those fields into
' byte counts, percentages, progress bars and alert icons. Option Compare Text makes every "="
' string comparison here case-insensitive, including the Display = "NONE" test.
Option Compare Text

Imports System.IO

Public Class frmControllaDimensione

#Region "Variabili"

    ''' <summary>
    ''' MaxProg and MaxPage hold the hex address text of the last data record found in each region,
    ''' and stay empty when that region's start address is never met.
    ''' </summary>
    Private MaxProg As String
    Private MaxPage As String
    Private DimMaxProg As Int32
    Private DimMaxPage As Int32
    ''' <summary>
    ''' Bytes in use, worked out as the last record's address minus the start address; the bytes of
    ''' that last record are not counted.
    ''' </summary>
    Private ValProg As Int32
    Private ValPage As Int32
    ''' <summary>
    ''' True while consecutive data records belong to the program or page run, so the scanner knows
    ''' which Max field to update.
    ''' </summary>
    Private FlgProg As Boolean
    Private FlgPage As Boolean
    Private IniProg As String
    Private IniPage As String
#End Region


#Region "Routines"

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        'Chiude
        Me.Close()
    End Sub

    Private Sub frmControllaDimensione_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyCode

            Case Keys.F11 'Comando di Aiuto
                Try
                    ' Opens the CheckDimension.htm topic of the help file; failures are shown as a
                    ' message rather than thrown.
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "CheckDimension.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    Private Sub frmControllaDimensione_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Apre la finestra del controllo dimensione
        Me.Text = ResourcesLang(50)
        Me.Icon = SceltaIconaForm()
        Me.btnChiudi.Text = ResourcesLang(202)
        Me.lblProgramma.Text = ResourcesLang(456)
        Me.lblPagine.Text = ResourcesLang(457)

        ' Start addresses stay as hex text and are parsed for each comparison, while the maximum
        ' sizes are parsed once from hex here; a non-hex value throws a FormatException.
        IniProg = Terminale.Memoria(0)
        DimMaxProg = Convert.ToInt32(Terminale.Memoria(1), 16)
        IniPage = Terminale.Memoria(2)
        DimMaxPage = Convert.ToInt32(Terminale.Memoria(3), 16)
        ControllaDimensioneFile()

        ' Page memory widgets are hidden when the terminal has no display, in any letter case.
        Me.lblPagine.Visible = (Terminale.Display.ToUpper <> "NONE")
        Me.lblDimPagine.Visible = (Terminale.Display.ToUpper <> "NONE")
        Me.PBarPagine.Visible = (Terminale.Display.ToUpper <> "NONE")
        Me.lblPercPagine.Visible = (Terminale.Display.ToUpper <> "NONE")
    End Sub

    Public Sub ControllaDimensioneFile()
        'Controlla le dimensioni della memoria
        Dim directoryCompilati As String = SysDlcDirectory & Terminale.PathSys.Substring(0, Terminale.PathSys.LastIndexOf("\"))
        Dim file_pages As String = directoryCompilati & "\" & "pages.s20"
        Dim file_user As String
        ' ARM targets always use user.s20; other targets use user.s20 only for interpreted ladder
        ' without Versione_D, and plc.s20 otherwise.
        If (Terminale.Microprocessore.Contains("ARM")) Then
            file_user = directoryCompilati & "\" & "user.s20"
        Else
            If (Terminale.LadderInterpretato) Then
                If Terminale.Versione_D Then
                    file_user = directoryCompilati & "\" & "plc.s20"
                Else
                    file_user = directoryCompilati & "\" & "user.s20"
                End If
            Else
                file_user = directoryCompilati & "\" & "plc.s20"
            End If
        End If
        If File.Exists(file_user) = False Then
            MessageBox.Show(ResourcesLang(109) & file_user & " " & ResourcesLang(110), ResourcesLang(111), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        Else
            'CONTROLLO DELLE DIMENSIONI
            FlgProg = False
            MaxProg = String.Empty
            FlgPage = False
            MaxPage = String.Empty

            AnalizzaFileDimensione(file_user)

            ' pages.s20 is read only when the program file held no record at the page start
            ' address.
            If MaxPage = String.Empty Then

                If File.Exists(file_pages) = False Or file_pages = String.Empty Then
                    MessageBox.Show(ResourcesLang(109) & file_pages & " " & ResourcesLang(110), ResourcesLang(111), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Close()
                    Exit Sub
                End If
                FlgPage = False
                AnalizzaFileDimensione(file_pages)

            End If
            CalcolaDimensioni()
        End If
    End Sub

    Private Sub AnalizzaFileDimensione(ByVal CheckFile As String)
        'Ricerca la dim massima del prog e delle pagine

        Dim rigo As String
        Dim Tp As String
        Dim values As String
        Dim lungh As Int32
        Dim startChar As Int32
        Dim val As Int32

        Dim streamIn As StreamReader

        streamIn = New StreamReader(CheckFile, System.Text.Encoding.UTF8)

        ' Each S1, S2 or S3 data record is checked; any other record, such as a header or end
        ' record, closes both runs.
        While Not streamIn.EndOfStream
            rigo = streamIn.ReadLine
            ' A line shorter than two characters makes Substring throw.
            Tp = rigo.Substring(0, 2)
            'controllo il tipo 
            If Tp.ToUpper = "S1" Or Tp.ToUpper = "S2" Or Tp.ToUpper = "S3" Then
                ' Skips the two-character type and the two-digit byte count, so the address begins
                ' at character 4 and is 4, 6 or 8 hex digits long.
                startChar = 4

                Select Case Tp.ToUpper
                    Case "S2"
                        lungh = 6
                    Case "S3"
                        lungh = 8
                    Case Else 'S1
                        lungh = 4
                End Select

                values = rigo.Substring(startChar, lungh)
                val = Convert.ToInt32(values, 16)

                'Cerca la fine della memoria e della pagina
                If val = Convert.ToInt32(IniProg, 16) Then
                    FlgProg = True
                    FlgPage = False
                Else
                    If val = Convert.ToInt32(IniPage, 16) Then
                        FlgProg = False
                        FlgPage = True
                    End If
                End If

                If FlgProg Then MaxProg = rigo.Substring(startChar, lungh)
                If FlgPage Then MaxPage = rigo.Substring(startChar, lungh)

            Else
                FlgProg = False
                FlgPage = False
            End If
        End While

        streamIn.Close()

    End Sub

    Private Sub CalcolaDimensioni()
        Dim OccPerc As Int32
        Dim OccPercP As Int32

        'OVERFLOW MEMORIA  
        If MaxProg = String.Empty Then
            ValProg = 0
        Else
            If Convert.ToInt32(MaxProg, 16) < Convert.ToInt32(IniProg, 16) Then
                ValProg = 0
            Else
                ValProg = Convert.ToInt32(MaxProg, 16) - Convert.ToInt32(IniProg, 16)
            End If
        End If
        PBarProgramma.Minimum = 0
        PBarProgramma.Maximum = DimMaxProg
        ' Example: IniProg 8000 and last record 8020 give 32 bytes; with DimMaxProg 0x100 (256),
        ' 3200/256 = 12.5, which CInt rounds to even, giving 12 %.
        OccPerc = CInt((ValProg * 100) / DimMaxProg)
        ' The bar is clamped to its range, but the label and percentage still show the unclamped
        ' value, so they can exceed 100 %.
        If ValProg > PBarProgramma.Maximum Then
            PBarProgramma.Value = PBarProgramma.Maximum
        Else
            If ValProg < 0 Then
                PBarProgramma.Value = 0
            Else
                PBarProgramma.Value = ValProg
            End If
        End If
        lblPercProgramma.Text = OccPerc & " %"
        lblDimProgramma.Text = ValProg & " / " & DimMaxProg & " Byte "
        ' The alert icon appears only above 90 %, so exactly 90 % shows no alert.
        pbAlertProgramma.Visible = (OccPerc > 90)
        'ALERT ---------------
        'OverFlow MEMORIA PAGINE  
        Const LIVELLO As Int32 = 0
        If MaxPage = String.Empty Or Terminale.Display = "NONE" Then
            ValPage = 0
        Else
            ' LIVELLO is 0, so this check and the subtraction below use the plain start address.
            If Convert.ToInt32(MaxPage, 16) < (Convert.ToInt32(IniPage, 16) - LIVELLO) Then
                ' A last page address below the start is shown as 1 byte rather than 0, unlike the
                ' program case.
                ValPage = 1
            Else
                ValPage = Convert.ToInt32(MaxPage, 16) - Convert.ToInt32(IniPage, 16) + LIVELLO
            End If
        End If
        PBarPagine.Minimum = 0
        PBarPagine.Maximum = DimMaxPage
        OccPercP = CInt((ValPage * 100) / DimMaxPage)
        If ValPage > PBarPagine.Maximum Then
            PBarPagine.Value = PBarPagine.Maximum
        Else
            If ValPage < 0 Then
                PBarPagine.Value = 0
            Else
                PBarPagine.Value = ValPage
            End If
        End If
        lblPercPagine.Text = OccPercP & " %"
        lblDimPagine.Text = ValPage & " / " & DimMaxPage & " Byte "
        pbAlertPagine.Visible = OccPercP > 90

    End Sub

#End Region

End Class
'----END
