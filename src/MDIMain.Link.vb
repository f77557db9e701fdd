Option Compare Text

' Starts the online debugger (frmDebug.Polling on its own thread) and the external image editor.
Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Counterpart of SpegniDebugger: picks serial or remote from the debugger panel, connects
    ''' when remote, and starts the polling thread and the refresh timer.
    ''' </summary>
    Public Sub AccendiDebugger()
        If FlgStartDebug Then Exit Sub
        Try
            FlgRemote = rbRemoto.Checked
            FlgErrorDebug = False
            FlgWrite = False
            MessaggioDebug = String.Empty
            If FlgRemote Then OpenSerRemPort()
            FlgStartDebug = True
            ThreadTx = New Threading.Thread(AddressOf frmDebug.Polling) With {.IsBackground = True}
            ThreadTx.Start()
            rbDebugON.Checked = True
            tsmAccendiSpegniDebug.Text = "DEBUG = ON"
            tsmAccendiSpegniDebug.Checked = True
            TimerDebug.Enabled = True
        Catch ex As Exception
            MessaggioDebug = ex.Message
            TitoloDebug = ResourcesLang(112)
            SpegniDebugger(False)
        End Try
    End Sub

    ''' <summary>Starts the image editor chosen in frmImpostaEditor, asking for it first if none is set.</summary>
    Public Sub ApriEditorImmagini()
        If Not IO.File.Exists(My.Settings.EditorImmagini) Then My.Forms.frmImpostaEditor.ShowDialog()
        If Not IO.File.Exists(My.Settings.EditorImmagini) Then Exit Sub
        Try
            Process.Start(My.Settings.EditorImmagini)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
