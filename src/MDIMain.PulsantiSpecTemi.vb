' Collapses and restores the two docked panels of the main window, and switches the Krypton colour
' theme. Each collapse button flips its split container between a fixed, minimised panel and a
' free splitter. Before collapsing it stores the panel's size in _heightUpDown or _widthLeftRight,
' so that the restore branch can put the size back, and a menu check item mirrors the state. Each
' theme handler sets the global palette and then calls UpdateCollapsedSizing, which ticks the
' matching menu item, saves the theme index and resizes any collapsed panel for the new theme.
Imports System.Management


Imports ComponentFactory.Krypton.Toolkit

Imports System.Drawing.Printing

Imports System.Security.Cryptography
Imports System.Object
Imports System.Runtime.InteropServices

Imports System.Runtime.Serialization.Formatters.Binary

Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


#Region "Eventi Groupbox "

 
#End Region

#Region "Eventi Tasto Pagina"
#End Region

#Region " Pulsanti Spec Sopra Sotto  "



    ''' <summary>
    ''' Toggles the bottom panel of the vertical split. A FixedPanel value of None marks the
    ''' expanded state, so it also tells the handler which way to go.
    ''' </summary>
    Private Sub buttonSpecUpDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSpecUpDown.Click
        ' Cache the panel size, this gives us a reasonable start point
        ' size for the fixed panel.

        ' Disabilita il disegno dinamico aggiornato se minimizzo campo di disegno
        MainSplitContainerVertical.SuspendLayout()

        ' Collapse path: fixing Panel2 and locking the splitter keeps the panel at its reduced
        ' size when the window is resized.
        If (MainSplitContainerVertical.FixedPanel = FixedPanel.None) Then
            MainSplitContainerVertical.FixedPanel = FixedPanel.Panel2
            MainSplitContainerVertical.IsSplitterFixed = True


            ' Ridimensiono
            _heightUpDown = GroupCasellaStrumenti.Height
            ' The height is cached before any resizing, because the restore branch needs the
            ' expanded height and the next lines shrink the group.
            Dim preferredSize As Integer = GroupCasellaStrumenti.PreferredSize.Height
            MainSplitContainerVertical.Panel2MinSize = preferredSize
            ' Panel2MinSize is set before asking for the full container height, so the splitter
            ' can only move down until Panel2 reaches its preferred height.
            MainSplitContainerVertical.SplitterDistance = MainSplitContainerVertical.Height
            tsmCasellaStrumenti.Checked = False

            buttonSpecUpDown.Image = My.Resources.Up16
        Else
            MainSplitContainerVertical.FixedPanel = FixedPanel.None
            MainSplitContainerVertical.IsSplitterFixed = False

            ' Ridimensiono
            MainSplitContainerVertical.Panel2MinSize = 100
            ' The splitter is placed so that Panel2 gets back the cached height. For example,
            ' Height 600, cached 150 and SplitterWidth 4 give a distance of 446, which leaves 600
            ' - 446 - 4 = 150 for Panel2.
            MainSplitContainerVertical.SplitterDistance = (MainSplitContainerVertical.Height - _heightUpDown - MainSplitContainerVertical.SplitterWidth)
            tsmCasellaStrumenti.Checked = True
            buttonSpecUpDown.Image = My.Resources.Down16


        End If

        ' Riabilita disegno dinamico aggiornato se minimizzo campo di disegno
        MainSplitContainerVertical.ResumeLayout()
        ' Runs after ResumeLayout, so the display refresh sees the final panel sizes.
        AggiornaDisplay()

    End Sub

    ''' <summary>
    ''' Toggles the left panel of the horizontal split in the same way as the vertical one. Here
    ''' Panel1 is the fixed panel, and the splitter distance equals Panel1's width directly.
    ''' </summary>
    Private Sub buttonSpecLeftRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSpecLeftRight.Click
        ' Cache the panel size, this gives us a reasonable start point
        ' size for the fixed panel.

        ' Disabilita il disegno dinamico aggiornato se minimizzo campo di disegno
        MainSplitContainerHorizontal.SuspendLayout()

        If (MainSplitContainerHorizontal.FixedPanel = FixedPanel.None) Then
            MainSplitContainerHorizontal.FixedPanel = FixedPanel.Panel1
            MainSplitContainerHorizontal.IsSplitterFixed = True

            ' Ridimensiono
            _widthLeftRight = GroupGestioneProgetto.Width

            ' The same preferred value serves as both the minimum and the splitter distance, so
            ' the collapsed Panel1 is exactly that many pixels wide.
            Dim preferredSize As Integer = GroupGestioneProgetto.PreferredSize.Height

            MainSplitContainerHorizontal.Panel1MinSize = preferredSize
            MainSplitContainerHorizontal.SplitterDistance = preferredSize

            ' In the narrow strip the group header runs along the right side, and ButtonSpecs(0)
            ' moves to the near edge. The restore branch reverses both changes.
            GroupGestioneProgetto.HeaderPositionPrimary = VisualOrientation.Right
            GroupGestioneProgetto.ButtonSpecs(0).Edge = PaletteRelativeEdgeAlign.Near

            tsmFinestraGestioneProgetto.Checked = False

            buttonSpecLeftRight.Image = My.Resources.Up16
        Else
            MainSplitContainerHorizontal.FixedPanel = FixedPanel.None
            MainSplitContainerHorizontal.IsSplitterFixed = False

            ' Ridimensiono
            MainSplitContainerHorizontal.Panel1MinSize = 100
            ' Panel1MinSize is lowered to 100 first, so the cached width can be applied without
            ' being bounded by the collapsed minimum.
            MainSplitContainerHorizontal.SplitterDistance = _widthLeftRight

            GroupGestioneProgetto.HeaderPositionPrimary = VisualOrientation.Top
            GroupGestioneProgetto.ButtonSpecs(0).Edge = PaletteRelativeEdgeAlign.Far
            tsmFinestraGestioneProgetto.Checked = True

            buttonSpecLeftRight.Image = My.Resources.Left16

        End If

        ' Riabilita il disegno se minimizzo campo di disegno
        MainSplitContainerHorizontal.ResumeLayout()
        AggiornaDisplay()
    End Sub

    ''' <summary>
    ''' Applies the theme-dependent state after a palette change. Each caller passes one True flag,
    ''' for its own menu item, and its own index from 0 to 7.
    ''' </summary>
    Private Sub UpdateCollapsedSizing(ByVal FlgOffice2010Blue As Boolean, ByVal FlgOffice2010Silver As Boolean, _
                                      ByVal FlgOffice2010Black As Boolean, _
                                      ByVal FlgSparkleOrange As Boolean, _
                                      ByVal FlgSparklePurple As Boolean, ByVal FlgSparkleBlue As Boolean, _
                                      ByVal FlgProfessionalSystem As Boolean, ByVal FlgCustom As Boolean, _
                                      ByVal IdTema As Integer)

        tsmTemaOffice2010Blue.Checked = FlgOffice2010Blue
        tsmTemaOffice2010Silver.Checked = FlgOffice2010Silver
        tsmTemaOffice2010Black.Checked = FlgOffice2010Black
        tsmTemaSparkleOrange.Checked = FlgSparkleOrange
        tsmTemaSparklePurple.Checked = FlgSparklePurple
        tsmTemaSparkleBlue.Checked = FlgSparkleBlue
        tsmTemaProfessionalSystem.Checked = FlgProfessionalSystem
        tsmTemaProfessionalOffice2003.Checked = FlgCustom

        ' The index is saved right away, so the chosen theme persists even if the application does
        ' not close normally.
        My.Settings.Tema = IdTema
        My.Settings.Save()


        ' Controlla le dimensioni se modifico tema (pannello orizzontale)
        If MainSplitContainerVertical.FixedPanel = FixedPanel.Panel2 Then
            MainSplitContainerHorizontal.SuspendLayout()

            ' A collapsed panel was sized to the old theme's preferred header size, so the size is
            ' measured again under the new palette and the panel collapsed again.
            Dim preferredSize As Integer = GroupCasellaStrumenti.PreferredSize.Height
            MainSplitContainerVertical.Panel2MinSize = preferredSize
            MainSplitContainerVertical.SplitterDistance = MainSplitContainerVertical.Height

            MainSplitContainerHorizontal.ResumeLayout()
        End If
        If MainSplitContainerHorizontal.FixedPanel = FixedPanel.Panel1 Then
            MainSplitContainerVertical.SuspendLayout()

            ' Uses the group's preferred Width for the horizontal panel.
            Dim preferredSize As Integer = GroupGestioneProgetto.PreferredSize.Width
            MainSplitContainerHorizontal.Panel1MinSize = preferredSize
            MainSplitContainerHorizontal.SplitterDistance = preferredSize

            MainSplitContainerVertical.ResumeLayout()
        End If
    End Sub
#End Region

#Region "Temi"


    Private Sub tsmTemaOffice2010Blue_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmTemaOffice2010Blue.Click
        ' Clicking the theme that is already checked does nothing, so the palette is not reapplied
        ' and the settings are not saved again.
        If (Not tsmTemaOffice2010Blue.Checked) Then
            ' The palette is set before UpdateCollapsedSizing, so the preferred sizes measured
            ' there are taken under the new theme.
            DLC_Manager.GlobalPaletteMode = PaletteModeManager.Office2010Blue

            UpdateCollapsedSizing(True, False, False, False, False, False, False, False, 0)
            AggiornaStatusStripMain()
        End If
    End Sub

    Private Sub tsmTemaOffice2010Silver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmTemaOffice2010Silver.Click
        If (Not tsmTemaOffice2010Silver.Checked) Then
            DLC_Manager.GlobalPaletteMode = PaletteModeManager.Office2010Silver

            ' Silver is stored as theme index 1.
            UpdateCollapsedSizing(False, True, False, False, False, False, False, False, 1)
            AggiornaStatusStripMain()
        End If
    End Sub

    Private Sub tsmTemaOffice2010Black_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmTemaOffice2010Black.Click
        If (Not tsmTemaOffice2010Black.Checked) Then
            DLC_Manager.GlobalPaletteMode = PaletteModeManager.Office2010Black

            ' Black is stored as theme index 2.
            UpdateCollapsedSizing(False, False, True, False, False, False, False, False, 2)
            AggiornaStatusStripMain()
        End If
    End Sub

    Private Sub tsmTemaSparkleOrange_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmTemaSparkleOrange.Click
        If (Not tsmTemaSparkleOrange.Checked) Then
            DLC_Manager.GlobalPaletteMode = PaletteModeManager.SparkleOrange

            ' Sparkle Orange is stored as theme index 3.
            UpdateCollapsedSizing(False, False, False, True, False, False, False, False, 3)
            AggiornaStatusStripMain()
        End If
    End Sub

    Private Sub tsmTemaSparklePurple_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmTemaSparklePurple.Click
        If (Not tsmTemaSparklePurple.Checked) Then
            DLC_Manager.GlobalPaletteMode = PaletteModeManager.SparklePurple

            ' Sparkle Purple is stored as theme index 4.
            UpdateCollapsedSizing(False, False, False, False, True, False, False, False, 4)
            AggiornaStatusStripMain()
        End If
    End Sub

    Private Sub tsmTemaSparkleBlue_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmTemaSparkleBlue.Click
        If (Not tsmTemaSparkleBlue.Checked) Then
            DLC_Manager.GlobalPaletteMode = PaletteModeManager.SparkleBlue

            ' Sparkle Blue is stored as theme index 5.
            UpdateCollapsedSizing(False, False, False, False, False, True, False, False, 5)
            AggiornaStatusStripMain()
        End If
    End Sub

    Private Sub tsmTemaProfessionalSystem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmTemaProfessionalSystem.Click
        If (Not tsmTemaProfessionalSystem.Checked) Then
            DLC_Manager.GlobalPaletteMode = PaletteModeManager.ProfessionalSystem

            ' Professional System is stored as theme index 6.
            UpdateCollapsedSizing(False, False, False, False, False, False, True, False, 6)
            AggiornaStatusStripMain()
        End If
    End Sub

    Private Sub tsmTemaProfessionalOffice2003_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmTemaProfessionalOffice2003.Click
        If (Not tsmTemaProfessionalOffice2003.Checked) Then
            DLC_Manager.GlobalPaletteMode = PaletteModeManager.ProfessionalOffice2003

            ' Professional Office 2003 uses the FlgCustom parameter and is stored as index 7. The
            ' status strip is refreshed after the settings are saved.
            UpdateCollapsedSizing(False, False, False, False, False, False, False, True, 7)
            AggiornaStatusStripMain()
        End If
    End Sub

#End Region

End Class
