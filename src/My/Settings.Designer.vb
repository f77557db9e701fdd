' My.Settings: the program's user-scoped settings (as Visual Studio generates them from Settings.settings).
Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        ' Mono saves a setting that still holds its default value as an empty value, which reads back as Color.Empty or
        ' fails: each setting is given its own value again, so that it is saved as it is.
        Private Sub MySettings_SettingsSaving(sender As Object, e As Global.System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each P As Global.System.Configuration.SettingsProperty In Me.Properties
                Me(P.Name) = Me(P.Name)
            Next
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
#If _MyType = "WindowsForms" Then
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property LinguaPC() As Integer
            Get
                Return CType(Me("LinguaPC"), Integer)
            End Get
            Set
                Me("LinguaPC") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Tema() As Integer
            Get
                Return CType(Me("Tema"), Integer)
            End Get
            Set
                Me("Tema") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property SerRem() As Boolean
            Get
                Return CType(Me("SerRem"), Boolean)
            End Get
            Set
                Me("SerRem") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Tastiera() As Integer
            Get
                Return CType(Me("Tastiera"), Integer)
            End Get
            Set
                Me("Tastiera") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property PortaComPC() As Integer
            Get
                Return CType(Me("PortaComPC"), Integer)
            End Get
            Set
                Me("PortaComPC") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property BaudRateOnLine() As Integer
            Get
                Return CType(Me("BaudRateOnLine"), Integer)
            End Get
            Set
                Me("BaudRateOnLine") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property BaudRateGTS240() As Integer
            Get
                Return CType(Me("BaudRateGTS240"), Integer)
            End Get
            Set
                Me("BaudRateGTS240") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property ProtocolloTX() As Integer
            Get
                Return CType(Me("ProtocolloTX"), Integer)
            End Get
            Set
                Me("ProtocolloTX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Icone() As Integer
            Get
                Return CType(Me("Icone"), Integer)
            End Get
            Set
                Me("Icone") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Griglia() As Integer
            Get
                Return CType(Me("Griglia"), Integer)
            End Get
            Set
                Me("Griglia") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property GrigliaLadder() As Integer
            Get
                Return CType(Me("GrigliaLadder"), Integer)
            End Get
            Set
                Me("GrigliaLadder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property ZoomPlc() As Integer
            Get
                Return CType(Me("ZoomPlc"), Integer)
            End Get
            Set
                Me("ZoomPlc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("4")> _
        Public Property MinAutoSave() As Integer
            Get
                Return CType(Me("MinAutoSave"), Integer)
            End Get
            Set
                Me("MinAutoSave") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property AutoSave() As Boolean
            Get
                Return CType(Me("AutoSave"), Boolean)
            End Get
            Set
                Me("AutoSave") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property AutoUpdate() As Boolean
            Get
                Return CType(Me("AutoUpdate"), Boolean)
            End Get
            Set
                Me("AutoUpdate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property AutoCheckPages() As Boolean
            Get
                Return CType(Me("AutoCheckPages"), Boolean)
            End Get
            Set
                Me("AutoCheckPages") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property FastLoadPages() As Boolean
            Get
                Return CType(Me("FastLoadPages"), Boolean)
            End Get
            Set
                Me("FastLoadPages") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property CompilazioneKS556() As Boolean
            Get
                Return CType(Me("CompilazioneKS556"), Boolean)
            End Get
            Set
                Me("CompilazioneKS556") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property InGriglia() As Boolean
            Get
                Return CType(Me("InGriglia"), Boolean)
            End Get
            Set
                Me("InGriglia") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Recente_1() As String
            Get
                Return CType(Me("Recente_1"), String)
            End Get
            Set
                Me("Recente_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Recente_2() As String
            Get
                Return CType(Me("Recente_2"), String)
            End Get
            Set
                Me("Recente_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Recente_3() As String
            Get
                Return CType(Me("Recente_3"), String)
            End Get
            Set
                Me("Recente_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Recente_4() As String
            Get
                Return CType(Me("Recente_4"), String)
            End Get
            Set
                Me("Recente_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DirectoryApri() As String
            Get
                Return CType(Me("DirectoryApri"), String)
            End Get
            Set
                Me("DirectoryApri") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DirectorySalva() As String
            Get
                Return CType(Me("DirectorySalva"), String)
            End Get
            Set
                Me("DirectorySalva") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DirSalvaVarie() As String
            Get
                Return CType(Me("DirSalvaVarie"), String)
            End Get
            Set
                Me("DirSalvaVarie") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DirApriVarie() As String
            Get
                Return CType(Me("DirApriVarie"), String)
            End Get
            Set
                Me("DirApriVarie") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FileEsporta() As String
            Get
                Return CType(Me("FileEsporta"), String)
            End Get
            Set
                Me("FileEsporta") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FileImporta() As String
            Get
                Return CType(Me("FileImporta"), String)
            End Get
            Set
                Me("FileImporta") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property NomeFileLista() As String
            Get
                Return CType(Me("NomeFileLista"), String)
            End Get
            Set
                Me("NomeFileLista") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property PathFileLog() As String
            Get
                Return CType(Me("PathFileLog"), String)
            End Get
            Set
                Me("PathFileLog") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ModemNumber() As String
            Get
                Return CType(Me("ModemNumber"), String)
            End Get
            Set
                Me("ModemNumber") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property EditorImmagini() As String
            Get
                Return CType(Me("EditorImmagini"), String)
            End Get
            Set
                Me("EditorImmagini") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property UserID() As String
            Get
                Return CType(Me("UserID"), String)
            End Get
            Set
                Me("UserID") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Password() As String
            Get
                Return CType(Me("Password"), String)
            End Get
            Set
                Me("Password") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")> _
        Public Property ForePagine() As Global.System.Drawing.Color
            Get
                Return CType(Me("ForePagine"), Global.System.Drawing.Color)
            End Get
            Set
                Me("ForePagine") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("PaleGreen")> _
        Public Property BackPagine() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackPagine"), Global.System.Drawing.Color)
            End Get
            Set
                Me("BackPagine") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")> _
        Public Property VarColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("VarColor"), Global.System.Drawing.Color)
            End Get
            Set
                Me("VarColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")> _
        Public Property ForeAllarmi() As Global.System.Drawing.Color
            Get
                Return CType(Me("ForeAllarmi"), Global.System.Drawing.Color)
            End Get
            Set
                Me("ForeAllarmi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Khaki")> _
        Public Property BackAllarmi() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackAllarmi"), Global.System.Drawing.Color)
            End Get
            Set
                Me("BackAllarmi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Gray")> _
        Public Property GrigliaPagineG() As Global.System.Drawing.Color
            Get
                Return CType(Me("GrigliaPagineG"), Global.System.Drawing.Color)
            End Get
            Set
                Me("GrigliaPagineG") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("PaleTurquoise")> _
        Public Property BackPagineG() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackPagineG"), Global.System.Drawing.Color)
            End Get
            Set
                Me("BackPagineG") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")> _
        Public Property VarPagineG() As Global.System.Drawing.Color
            Get
                Return CType(Me("VarPagineG"), Global.System.Drawing.Color)
            End Get
            Set
                Me("VarPagineG") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Gray")> _
        Public Property GrigliaAllarmiG() As Global.System.Drawing.Color
            Get
                Return CType(Me("GrigliaAllarmiG"), Global.System.Drawing.Color)
            End Get
            Set
                Me("GrigliaAllarmiG") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Khaki")> _
        Public Property BackAllarmiG() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackAllarmiG"), Global.System.Drawing.Color)
            End Get
            Set
                Me("BackAllarmiG") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")> _
        Public Property ForePlc() As Global.System.Drawing.Color
            Get
                Return CType(Me("ForePlc"), Global.System.Drawing.Color)
            End Get
            Set
                Me("ForePlc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("WhiteSmoke")> _
        Public Property BackPlc() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackPlc"), Global.System.Drawing.Color)
            End Get
            Set
                Me("BackPlc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("SkyBlue")> _
        Public Property CursoreLadder() As Global.System.Drawing.Color
            Get
                Return CType(Me("CursoreLadder"), Global.System.Drawing.Color)
            End Get
            Set
                Me("CursoreLadder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Green")> _
        Public Property ColoreCommenti() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColoreCommenti"), Global.System.Drawing.Color)
            End Get
            Set
                Me("ColoreCommenti") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")> _
        Public Property ColoreIstruzioni() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColoreIstruzioni"), Global.System.Drawing.Color)
            End Get
            Set
                Me("ColoreIstruzioni") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")> _
        Public Property ForeColor_BW() As Global.System.Drawing.Color
            Get
                Return CType(Me("ForeColor_BW"), Global.System.Drawing.Color)
            End Get
            Set
                Me("ForeColor_BW") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("White")> _
        Public Property BackColor_BW() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColor_BW"), Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColor_BW") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("White")> _
        Public Property ForeColor_COLOR() As Global.System.Drawing.Color
            Get
                Return CType(Me("ForeColor_COLOR"), Global.System.Drawing.Color)
            End Get
            Set
                Me("ForeColor_COLOR") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")> _
        Public Property BackColor_COLOR() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColor_COLOR"), Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColor_COLOR") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.LogicPaint.My.MySettings
            Get
                Return Global.LogicPaint.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
