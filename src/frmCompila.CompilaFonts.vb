' Builds a font ROM image for an h8300s target and reports the outcome through shared form fields.
' CreaFontsAsmCAN writes the linker script fonts.lnk if it is missing. It then writes fonts.asm: a
' table of pointers to at most 15 font tables, the tables copied from resource text files, and a
' signature block. CompilaFonts calls it first, then writes and runs a batch file that assembles,
' links and converts the source into user.s20. Both methods share FileWriter, MsgCompila,
' TitCompila, FlgOK and FlgCloseComp, and Option Compare Text makes every string comparison here
' case-insensitive.
Option Compare Text
Imports System
Imports System.IO
Imports System.Text
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports ComponentFactory.Krypton.Toolkit
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Partial Public Class frmCompila
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Private variable"
#End Region

#Region "Compile Setting"
	''' <summary>
	''' Returns True only when user.s20 exists after the batch has run. Every failure path leaves
	''' its reason in MsgCompila and TitCompila for the caller.
	''' </summary>
	Public Function CompilaFonts(ByVal PathFile As String) As Boolean
		Try
			Dim done As Boolean = CreaFontsAsmCAN()
			If Not done Then
				' CreaFontsAsmCAN fills MsgCompila in its own catch blocks, so that message is
				' kept and the generic text is used only when nothing was set.
				If MsgCompila = String.Empty Then
					MsgCompila = ResourcesLang(1308)
					TitCompila = ResourcesLang(427)
				End If
				FlgOK = False
				FlgCloseComp = True
				Return False
			End If
			' Removing the old user.s20 first means the existence check after Shell can only pass
			' if this run produced the file.
			If System.IO.File.Exists(PathFile & "\user.s20") Then
				System.IO.File.Delete(PathFile & "\user.s20")
			End If
			' The batch changes to PathFile and assembles fonts.asm and fonts.lnk from there, so
			' PathFile must be the directory CreaFontsAsmCAN wrote those files to.
			FileWriter = New System.IO.StreamWriter(PathFile & "\go_font.bat")
			FileWriter.WriteLine("cd " & PathFile)
			FileWriter.WriteLine("del *.err")
			'compila Fonts
			FileWriter.WriteLine("..\h8300-as fonts.asm -o fonts.obj")
			FileWriter.WriteLine("..\h8300-ld fonts.obj -o fonts.s20 -T fonts.lnk --oformat srec --relax -Map fonts.map")
			' Because Shell waits for the batch, this pause holds the compile until the user
			' dismisses the console window.
			FileWriter.WriteLine("if errorlevel 1 pause")
			' The output user.s20 named here is the file tested after the batch returns.
			FileWriter.WriteLine("..\S20parse fonts.s20 user.s20 32")
			FileWriter.Close()
			If Not System.IO.File.Exists(PathFile & "\go_font.bat") Then
				MsgCompila = ResourcesLang(483) & " Er05: " & PathFile & "go_font.Bat !"
				TitCompila = ResourcesLang(427)
				FlgOK = False
				FlgCloseComp = True
				Return False
			End If
			' A batch "cd" without /d does not switch drives, so the drive is set here from the
			' first character of PathFile. This assumes the path starts with a drive letter.
			ChDrive(PathFile.Substring(0, 1))
			' Wait=True blocks this thread until the batch exits, so the check below sees the
			' final files.
			Shell(PathFile & "\go_font.bat", AppWinStyle.NormalFocus, True)
			If System.IO.File.Exists(PathFile & "\user.s20") Then
				' Keeps a copy as user_font.s20, overwriting any earlier one.
				System.IO.File.Copy(PathFile & "\user.s20", PathFile & "\user_font.s20", True)
				Return True
			Else
				MsgCompila = ResourcesLang(427) & " Er18 !"
				TitCompila = ResourcesLang(112)
				Return False
			End If
		Catch ex As Exception
			MsgCompila = ex.Message
			TitCompila = ResourcesLang(112)
			Return False
		End Try
	End Function
#End Region

#Region "Crea Font ASM "
	''' <summary>
	''' Makes two passes over the same font and height selection: the first writes one pointer per
	''' file, the second copies each file's body. Both passes use the same skip rules and the same
	''' 15-entry cap.
	''' </summary>
	Public Function CreaFontsAsmCAN() As Boolean
		Dim FileReader As System.IO.StreamReader = Nothing
		Dim FlgDlnkCan As Boolean = False
		Try
			LabelMsg = ResourcesLang(1309)
			LabelInfo = String.Empty
			' Percorso is SysDlcDirectory plus PathSys cut before its last backslash. For example,
			' PathSys "T1\sys.bin" gives SysDlcDirectory & "T1".
			Dim Percorso As String = SysDlcDirectory & Terminale.PathSys.Substring(0, Terminale.PathSys.LastIndexOf("\"))
			' The linker script is written only when absent, so an existing fonts.lnk is never
			' replaced.
			If Not System.IO.File.Exists(Percorso & "\fonts.lnk") Then
				FileWriter = Nothing
				FileWriter = New System.IO.StreamWriter(Percorso & "\fonts.lnk", False, System.Text.Encoding.Default)
				FileWriter.WriteLine("OUTPUT_FORMAT(""elf32-h8300"")")
				FileWriter.WriteLine("OUTPUT_ARCH(h8300s)")
				FileWriter.WriteLine(String.Empty)
				FileWriter.WriteLine("MEMORY")
				FileWriter.WriteLine("{")
				FileWriter.WriteLine(vbTab & "rom" & vbTab & ": o = 0x080e0000, l = 0x0001ffff")
				FileWriter.WriteLine("}")
				FileWriter.WriteLine(String.Empty)
				FileWriter.WriteLine("SECTIONS")
				FileWriter.WriteLine("{")
				FileWriter.WriteLine(vbTab + ".text : {")
				FileWriter.WriteLine(vbTab + "} > rom")
				FileWriter.WriteLine("}")
				If Not FileWriter Is Nothing Then
					FileWriter.Close()
				End If
			End If
			FileWriter = Nothing
			FileWriter = New System.IO.StreamWriter(Percorso & "\fonts.asm", False, System.Text.Encoding.Default)
			FileWriter.WriteLine("       .h8300s")
			FileWriter.WriteLine(String.Empty)
			FileWriter.WriteLine("       .ASCII  ""Fonts""")
			FileWriter.WriteLine("       .ORG    0x0010")
			FileWriter.WriteLine(String.Empty)
			FileWriter.WriteLine("       .GLOBAL FONT_LIST")
			' The table begins with the _SIGN pointer, followed by one .long for each font file.
			FileWriter.WriteLine("FONT_LIST:                   ; puntatori ai font")
			'Contatore Progressivo delle linght e dei label
			FileWriter.WriteLine("       .long   _SIGN         ; SIGN pointer")
			' The USR_ label suffix uses NumIntFont - 1, so the first font is USR_00.
			NumIntFont = 1
			' Only the first three SetFonts entries are used. An empty list gives 0 To -1, so no
			' font pointers are written.
			For IdxFont As Integer = 0 To If(Terminale.SetFonts.Count > 3, 3, Terminale.SetFonts.Count) - 1
				For z As Integer = 0 To 4
					Dim FontText As String = Terminale.SetFonts(IdxFont)
					' Arial and Arial Bold always skip height 32, and also skip 48 and 64 when the
					' display is at least 800x480. For example, at 800x480 they contribute only
					' heights 16 and 24.
					If (FontText = "Arial" OrElse FontText = "Arial Bold") AndAlso _
					   (z = 2 OrElse ((Terminale.XMax >= 800 AndAlso Terminale.YMax >= 480) AndAlso (z = 3 OrElse z = 4))) Then
						Continue For
					End If
					Dim Linght As String = String.Empty
					Dim Buffer As String = String.Empty
					Select Case z
						Case 0
							Linght = "16"
						Case 1
							Linght = "24"
						Case 2
							Linght = "32"
						Case 3
							Linght = "48"
						Case Else
							Linght = "64"
					End Select
					' The file name has the form "<font> - H 24.txt" in the Resources\Font folder.
					Dim Pathfile As String = WorkDirectory & "\Resources\Font\" & Terminale.SetFonts(IdxFont) & " - H " & Linght & ".txt"
					FileReader = New System.IO.StreamReader(Pathfile, System.Text.Encoding.UTF8)
					While Not FileReader.EndOfStream
						Buffer = FileReader.ReadLine
						If Buffer.Contains(".global") Then
							' The label is whatever follows ".global" plus one separator
							' character. It is padded to 14 columns, so a name longer than 14
							' gives StrDup a negative count, which throws and ends in the generic
							' catch.
							FileWriter.WriteLine("       .long   " & Buffer.Substring(Buffer.IndexOf(".global") + 8) & _
												 StrDup(14 - Buffer.Substring(Buffer.IndexOf(".global") + 8).Length, " "c) & _
												 "; ptr al Font USR_" & (NumIntFont - 1).ToString.PadLeft(2, "0"c))
							NumIntFont = NumIntFont + 1
							' Only the first .global line of each file yields a pointer.
							Exit While
						End If
					End While
					FileReader.Close()
					If NumIntFont > 15 Then
						Exit For
					End If
				Next
				If NumIntFont > 15 Then
					Exit For
				End If
			Next

			FileWriter.WriteLine(String.Empty)
			FileWriter.WriteLine(";")
			FileWriter.WriteLine(";;;;;;  font  ;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;")
			FileWriter.WriteLine(";                                                                        ;")
			FileWriter.WriteLine(";     F O N T                                                            ;")
			FileWriter.WriteLine(";                                                                        ;")
			FileWriter.WriteLine(";;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;")
			FileWriter.WriteLine(";")
			' Reset so the body pass applies the same 15-file cap as the pointer pass.
			NumIntFont = 1
			For IdxFont As Integer = 0 To If(Terminale.SetFonts.Count > 3, 3, Terminale.SetFonts.Count) - 1
				For z As Integer = 0 To 4
					Dim FontText As String = Terminale.SetFonts(IdxFont)
					If (FontText = "Arial" OrElse FontText = "Arial Bold") AndAlso _
					   (z = 2 OrElse ((Terminale.XMax >= 800 AndAlso Terminale.YMax >= 480) AndAlso (z = 3 OrElse z = 4))) Then
						Continue For
					End If
					Dim Linght As String = String.Empty
					Dim Buffer As String = String.Empty
					Select Case z
						Case 0
							Linght = "16"
						Case 1
							Linght = "24"
						Case 2
							Linght = "32"
						Case 3
							Linght = "48"
						Case Else
							Linght = "64"
					End Select
					Dim Pathfile As String = WorkDirectory & "\Resources\Font\" & Terminale.SetFonts(IdxFont) & " - H " & Linght & ".txt"
					FileReader = New System.IO.StreamReader(Pathfile, System.Text.Encoding.UTF8)
					While Not FileReader.EndOfStream
						Buffer = FileReader.ReadLine
						' Every line is copied verbatim, including the .global that defines the
						' label the pointer table refers to.
						FileWriter.WriteLine(Buffer)
					End While
					FileReader.Close()
					' Here the counter advances once per file, whether or not the file contains a
					' .global line.
					NumIntFont = NumIntFont + 1
					If NumIntFont > 15 Then
						Exit For
					End If
				Next
				If NumIntFont > 15 Then
					Exit For
				End If
			Next

			FileWriter.WriteLine(String.Empty)
			FileWriter.WriteLine(";")
			FileWriter.WriteLine(";;;;;;  sign  ;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;")
			FileWriter.WriteLine(";                                                                        ;")
			FileWriter.WriteLine(";       S I G N                                                          ;")
			FileWriter.WriteLine(";                                                                        ;")
			FileWriter.WriteLine(";;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;")
			FileWriter.WriteLine(";")
			FileWriter.WriteLine("       .ALIGN  1")
			FileWriter.WriteLine("       .GLOBAL _SIGN")
			' The _SIGN label is followed by the word 31415 and sixteen zero longs.
			FileWriter.WriteLine("_SIGN:     .word   31415")
			FileWriter.WriteLine(String.Empty)
			FileWriter.WriteLine("       .long   0x00000000,0x00000000,0x00000000,0x00000000")
			FileWriter.WriteLine("       .long   0x00000000,0x00000000,0x00000000,0x00000000")
			FileWriter.WriteLine("       .long   0x00000000,0x00000000,0x00000000,0x00000000")
			FileWriter.WriteLine("       .long   0x00000000,0x00000000,0x00000000,0x00000000")
			FileWriter.WriteLine(String.Empty)
			FileWriter.WriteLine("       .end    ")
			' Closing here flushes fonts.asm to disk before CompilaFonts runs the assembler on it.
			If Not FileWriter Is Nothing Then
				FileWriter.Close()
			End If
			Return True
		Catch exapp As ApplicationException
			MsgCompila = ResourcesLang(316)
			TitCompila = ResourcesLang(191)
			FlgOK = False
			FlgCloseComp = True
			Return False
		Catch ex As Exception
			MsgCompila = ex.Message
			TitCompila = ResourcesLang(112)
			FlgOK = False
			FlgCloseComp = True
			Return False
		Finally
			' Closes any reader or writer left open when an exception interrupts a file part-way.
			If Not FileReader Is Nothing Then
				FileReader.Close()
			End If
			If Not FileWriter Is Nothing Then
				FileWriter.Close()
			End If
		End Try
	End Function
#End Region

End Class
