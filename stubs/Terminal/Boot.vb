Option Compare Binary
' Stand-in for the terminal: the ROM boot loaders a reset leaves the serial link in. A first byte 7F is the STM32 USART
' boot loader (ARM terminals: ACK 79, NAK 1F), a first byte 00 the H8 boot mode (legacy terminals); frames start with STX.

Imports System.Threading

Partial Public Class Collegamento
    Private Const STM_ACK As Byte = &H79, STM_NAK As Byte = &H1F, ID_CHIP As Integer = &H413
    Private FaseBoot As Integer              ' STM32: 0 command, 1 write address, 2 write data, 3 erase (43), 4 extended erase (44); H8: 0 bit-rate sync, 1 loader size, 2 loader bytes
    Private IndirizzoBoot As Long, Lunghezza As Integer, Contati As Integer

    ''' <summary>Runs the ROM boot loader that the first bytes call for; True while the bytes are its own.</summary>
    Private Function CaricatoreRom() As Boolean
        If Modo = 0 AndAlso Buffer.Count > 0 AndAlso (Buffer(0) = &H7F OrElse Buffer(0) = 0) Then
            Modo = If(Buffer(0) = &H7F, 3, 4) : FaseBoot = 0
        End If
        If Modo = 3 Then Stm32()
        If Modo = 4 Then H8()
        Return Modo = 3 OrElse Modo = 4
    End Function

    ''' <summary>STM32 boot loader: 7F syncs; a command is a byte and its complement; address and data carry an XOR check.</summary>
    Private Sub Stm32()
        Do
            If Buffer.Count = 0 Then Return
            Dim Serve As Integer = {2, 5, Buffer(0) + 3, If(Buffer(0) = &HFF, 2, 1), 3}(FaseBoot)
            If FaseBoot = 0 AndAlso Buffer(0) = &H7F Then Serve = 1
            If Buffer.Count < Serve Then Return
            Dim B As Byte() = Buffer.GetRange(0, Serve).ToArray()
            Buffer.RemoveRange(0, Serve)
            Dim Ok As Boolean = B.Aggregate(0, Function(X, Y) X Xor Y) = If(FaseBoot = 0 OrElse FaseBoot = 3, &HFF, 0)
            Dim Fase As Integer = FaseBoot
            FaseBoot = 0
            If Serve = 1 AndAlso Fase = 0 Then
                Uscita({STM_ACK})
            ElseIf Not Ok Then
                Uscita({STM_NAK})
            ElseIf Fase = 0 Then
                Select Case B(0)
                    Case &H1 : Uscita({STM_ACK, &H31, 0, 0, STM_ACK})                                         ' GET_VERSION: version 3.1, option bytes
                    Case &H2 : Uscita({STM_ACK, 1, CByte(ID_CHIP >> 8), CByte(ID_CHIP And 255), STM_ACK})   ' GET_ID
                    Case &H31, &H43, &H44 : Uscita({STM_ACK}) : FaseBoot = If(B(0) = &H31, 1, B(0) - &H40)
                    Case Else : Uscita({STM_NAK})
                End Select
            ElseIf Fase = 1 Then
                IndirizzoBoot = (CLng(B(0)) << 24) Or (CLng(B(1)) << 16) Or (CLng(B(2)) << 8) Or B(3)
                Uscita({STM_ACK}) : FaseBoot = 2
            ElseIf Fase = 2 Then
                SyncLock Blocco
                    For K As Integer = 1 To B.Length - 2 : Sistema(IndirizzoBoot + K - 1) = B(K) : Next
                End SyncLock
                Uscita({STM_ACK})
            ElseIf B(0) = &HFF AndAlso (Fase = 3 OrElse B(1) = &HFF) Then                                  ' global / mass erase
                Cancella()
                Uscita({STM_ACK})
            Else
                Uscita({STM_NAK})
            End If
        Loop
    End Sub

    ''' <summary>H8 boot mode: 00 echoed until 55 (answered AA); the loader's size and bytes are echoed; once loaded, the flash
    ''' is erased, AA is sent and the loader takes raw packets (address + data, ACK each) as the "SYS" transfer does.</summary>
    Private Sub H8()
        Do While Buffer.Count > 0
            Dim B As Byte = Buffer(0)
            Buffer.RemoveAt(0)
            If FaseBoot = 0 Then
                If B = 0 Then Uscita({0})
                If B = &H55 Then Uscita({&HAA}) : FaseBoot = 1 : Lunghezza = 0 : Contati = 0
                Continue Do
            End If
            Uscita({B})
            Contati += 1
            If FaseBoot = 1 Then Lunghezza = Lunghezza * 256 + B
            If FaseBoot = 1 AndAlso Contati = 2 Then FaseBoot = 2 : Contati = 0
            If FaseBoot = 2 AndAlso Contati = Lunghezza Then
                Cancella()
                Thread.Sleep(1000)                   ' the erase takes its time before the AA
                Uscita({&HAA})
                Destinazione = Sistema : Modo = 2
                Return
            End If
        Loop
    End Sub

    ''' <summary>Erases the whole flash: operating system and application.</summary>
    Private Sub Cancella()
        SyncLock Blocco
            Sistema.Clear() : Flash.Clear()
        End SyncLock
    End Sub
End Class
