' Reorders the drawing objects of the current diagram page or alarm view by moving the first
' selected object to the end of its list (front, per the handlers' own comments) or to index 0
' (back). Both handlers carry the object through the shared cut/copy/paste buffer. They save the
' buffer to a temporary list, copy the object into it, remove it, paste it at the new position and
' then restore the buffer. Each move is bracketed by SalvaUndo(2, True) and SalvaUndo(2, False),
' and only OggettiSelezionati(0) is moved.
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class MDIMain
    Inherits KryptonForm

    Private Sub tsbPrimoPiano_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrimoPiano.Click
        'Cambia Ordine oggetto > porta al primo piano
        SalvaUndo(2, True)

        ' The user's buffer entries are pasted into fresh objects here so they survive the buffer
        ' being reused for the move.
        Dim TMPTagliaCopiaIncollaOggetti As New List(Of StrutturaOggetto)
        TMPTagliaCopiaIncollaOggetti.Clear()

        For Ind As Integer = 0 To TagliaCopiaIncollaOggetti.Count - 1
            TMPTagliaCopiaIncollaOggetti.Add(New StrutturaOggetto)
            IncollaOggettoGrafico(TMPTagliaCopiaIncollaOggetti(Ind), Ind)
        Next

        ' The buffer is emptied so the selected object becomes its only entry, at index 0, which
        ' the later paste reads.
        TagliaCopiaIncollaOggetti.Clear()

        If SelectView = ModiVisua.Diagram Then
            CopiaOggettoGrafico(PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0)))
            PaginaGraph(IdPag).Oggetto.RemoveAt(OggettiSelezionati(0))
            ' Removal shifts later objects down one slot, so IdObj values above the old index are
            ' decremented to match; removing index 2 of five turns IdObj 3 and 4 into 2 and 3.
            For Ind As Integer = 0 To PaginaGraph(IdPag).Oggetto.Count - 1
                If PaginaGraph(IdPag).Oggetto(Ind).IdObj > OggettiSelezionati(0) Then PaginaGraph(IdPag).Oggetto(Ind).IdObj -= 1
            Next
            AggiungiNuovoOggetto()
            ' The paste targets Count - 1, the slot where the new empty object is read back.
            IncollaOggettoGrafico(PaginaGraph(IdPag).Oggetto(PaginaGraph(IdPag).Oggetto.Count - 1), 0)
        Else
            CopiaOggettoGrafico(AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0)))
            AllarmeGraph(IdAlr).Oggetto.RemoveAt(OggettiSelezionati(0))
            For Ind As Integer = 0 To AllarmeGraph(IdAlr).Oggetto.Count - 1
                If AllarmeGraph(IdAlr).Oggetto(Ind).IdObj > OggettiSelezionati(0) Then AllarmeGraph(IdAlr).Oggetto(Ind).IdObj -= 1
            Next
            AggiungiNuovoOggetto()
            IncollaOggettoGrafico(AllarmeGraph(IdAlr).Oggetto(AllarmeGraph(IdAlr).Oggetto.Count - 1), 0)
        End If

        ' The selection follows the object to its new last position.
        OggettiSelezionati(0) = If(SelectView = ModiVisua.Diagram, PaginaGraph(IdPag).Oggetto.Count - 1, AllarmeGraph(IdAlr).Oggetto.Count - 1)

        AggiornaGrafica()

        ' The buffer still holds the moved object, so it is cleared before the saved entries are
        ' copied back.
        TagliaCopiaIncollaOggetti.Clear()

        For Ind As Integer = 0 To TMPTagliaCopiaIncollaOggetti.Count - 1
            CopiaOggettoGrafico(TMPTagliaCopiaIncollaOggetti(Ind))
        Next

        SalvaUndo(2, False)
    End Sub

    Private Sub tsbSecondoPiano_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSecondoPiano.Click
        'Cambia Ordine oggetto > porta al secondo piano
        SalvaUndo(2, True)

        Dim TMPTagliaCopiaIncollaOggetti As New List(Of StrutturaOggetto)
        TMPTagliaCopiaIncollaOggetti.Clear()

        For Ind As Integer = 0 To TagliaCopiaIncollaOggetti.Count - 1
            TMPTagliaCopiaIncollaOggetti.Add(New StrutturaOggetto)
            IncollaOggettoGrafico(TMPTagliaCopiaIncollaOggetti(Ind), Ind)
        Next

        TagliaCopiaIncollaOggetti.Clear()

        If SelectView = ModiVisua.Diagram Then
            CopiaOggettoGrafico(PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0)))
            PaginaGraph(IdPag).Oggetto.RemoveAt(OggettiSelezionati(0))
            ' Objects before the removed slot will shift up once index 0 is inserted; removing
            ' index 2 turns IdObj 0 and 1 into 1 and 2, while 3 and 4 already match their
            ' positions after the insert.
            For Ind As Integer = 0 To PaginaGraph(IdPag).Oggetto.Count - 1
                If PaginaGraph(IdPag).Oggetto(Ind).IdObj < OggettiSelezionati(0) Then PaginaGraph(IdPag).Oggetto(Ind).IdObj += 1
            Next
            PaginaGraph(IdPag).Oggetto.Insert(0, New StrutturaOggetto)
            IncollaOggettoGrafico(PaginaGraph(IdPag).Oggetto(0), 0)
        Else
            CopiaOggettoGrafico(AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0)))
            AllarmeGraph(IdAlr).Oggetto.RemoveAt(OggettiSelezionati(0))
            For Ind As Integer = 0 To AllarmeGraph(IdAlr).Oggetto.Count - 1
                If AllarmeGraph(IdAlr).Oggetto(Ind).IdObj < OggettiSelezionati(0) Then AllarmeGraph(IdAlr).Oggetto(Ind).IdObj += 1
            Next
            AllarmeGraph(IdAlr).Oggetto.Insert(0, New StrutturaOggetto)
            IncollaOggettoGrafico(AllarmeGraph(IdAlr).Oggetto(0), 0)
        End If

        ' The moved object now sits at index 0, so the selection points there.
        OggettiSelezionati(0) = 0

        AggiornaGrafica()

        TagliaCopiaIncollaOggetti.Clear()

        For Ind As Integer = 0 To TMPTagliaCopiaIncollaOggetti.Count - 1
            CopiaOggettoGrafico(TMPTagliaCopiaIncollaOggetti(Ind))
        Next

        SalvaUndo(2, False)
    End Sub

End Class
