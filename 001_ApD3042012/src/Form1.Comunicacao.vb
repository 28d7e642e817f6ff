Imports System.Math
Imports System.Threading
Imports System.Data.OleDb
Imports Ap_D304_Com
Imports System.Data
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.Management
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub Recebido(ByVal Str As String) Handles SerialEve.Recebido
        Dim R As Registro = New Registro
        Dim DT As Date = Date.Now
        Dim i, Z, k As Integer
        Dim Dado As String


        ' Dados(4) numbers a D161 from 1, and each D161 owns two sector slots. D161 3 gives k = (3
        ' - 1) * 2 + 1 = 5, so slots 5 and 6. A D161 number of 0 gives k = -1, which the index
        ' checks reject.
        k = ((Serial.Dados(4) - 1) * 2) + 1
        If Serial.Dados(2) = 4 AndAlso Indice_Valido(Setores_D161, k) AndAlso Indice_Valido(Setores_D161, k + 1) _
            AndAlso Indice_Valido(Comunicacao_D161, k) AndAlso Indice_Valido(Comunicacao_D161, k + 1) _
            AndAlso Indice_Valido(Disparos_D161, k) AndAlso Indice_Valido(Disparos_D161, k + 1) Then
            ' Dados(5) is tested in priority order: failure, then disabled, then disparo, then
            ' prealarm. The first bit found sets the state. The first slot uses bits 16, 64, 1 and
            ' 4.
            Comunicacao_D161(k) = 5                             'Recebeu resposta apos envio de comando
            If Serial.Dados(5) And 16 Then                      'Setor em falha
                Setores_D161(k) = 3
            Else
                If Serial.Dados(5) And 64 Then                  'Setor desabilitado
                    Setores_D161(k) = 5
                Else
                    If Serial.Dados(5) And 1 Then               'Setor em disparo 
                        Setores_D161(k) = 2
                    Else
                        If Serial.Dados(5) And 4 Then           'Setor em prealarme
                            Setores_D161(k) = 2
                            ' Prealarm shows the sector as in disparo (state 2) and also marks
                            ' Disparos_D161, which disparo itself does not do here.
                            Disparos_D161(k) = 1
                        Else
                            Setores_D161(k) = 1                 'Setor em repouso
                        End If
                    End If
                End If
            End If
            ' The second slot reads the same flags one bit higher: 32, 128, 2 and 8. With Dados(5)
            ' = &H21, the first slot is in disparo (bit 1) and the second in failure (bit 32).
            k += 1
            Comunicacao_D161(k) = 5                             'Recebeu resposta apos envio de comando
            If Serial.Dados(5) And 32 Then                      'Setor em falha
                Setores_D161(k) = 3
            Else
                If Serial.Dados(5) And 128 Then                 'Setor desabilitado
                    Setores_D161(k) = 5
                Else
                    If Serial.Dados(5) And 2 Then               'Setor em disparo 
                        Setores_D161(k) = 2
                    Else
                        If Serial.Dados(5) And 8 Then           'Setor em prealarme
                            Setores_D161(k) = 2
                            Disparos_D161(k) = 1
                        Else
                            Setores_D161(k) = 1                 'Setor em repouso
                        End If
                    End If
                End If
            End If
        End If
        If Serial.Dados(2) = 6 Then
            If Serial.Dados(3) = 170 Then                          'Este é um registro de ocorrência
                ' While records arrive, Recebendo_Registros is held at 10. Each later output poll
                ' (Dados(3) = 1) takes one off, so it reaches 0 after ten polls with no record.
                Recebendo_Registros = 10
                Dim Grau As Integer
                ' Time and date arrive as BCD bytes, seconds in Dados(4) up to the two-digit year
                ' in Dados(9). Adj turns each byte into two digits, so the strings fit the
                ' "dd/MM/yy HH:mm:ss" parse in Registra.
                R.Hora = Adj(Serial.Dados(6)) & ":" & Adj(Serial.Dados(5)) & ":" & Adj(Serial.Dados(4))
                R.Data = Adj(Serial.Dados(7)) & "/" & Adj(Serial.Dados(8)) & "/" & Adj(Serial.Dados(9))
                ' Bit 128 of Dados(10) tells alarm (1) from restore (0). Its other seven bits are
                ' the high part of the event number.
                If Serial.Dados(10) And 128 Then
                    Grau = 1
                Else
                    Grau = 0
                End If
                If Serial.Dados(10) = 255 And Serial.Dados(11) = 255 Then
                    R.Evento = "Reset na central D162"
                    R.Grau = "CM"
                    Registra(R)
                Else
                    ' The event number is (Dados(10) And 127) * 256 + Dados(11), so &H81 and 5
                    ' give Grau 1 and k = 261. D161_Eventos(k) is a Data_Setores row counted from
                    ' 1. An event with no row, or a row beyond the table, is not logged.
                    k = (Serial.Dados(10) And 127)
                    k = k * 256
                    k = k + Serial.Dados(11)
                    If Indice_Valido(D161_Eventos, k) AndAlso D161_Eventos(k) > 0 AndAlso D161_Eventos(k) <= Data_Setores.Rows.Count Then

                        If Grau = 1 Then
                            R.Evento = Data_Setores.Rows(D161_Eventos(k) - 1)("Nome") + " disparado"
                            R.Grau = "AL"
                            If My.Settings.Email Then
                                ' Alarm lines pile up in Str_Email until Envia_Email clears it.
                                Str_Email = Str_Email + vbCrLf + "Data: " & R.Data & " - Hora: " & R.Hora & " - " & R.Evento
                            End If
                        Else
                            R.Evento = Data_Setores.Rows(D161_Eventos(k) - 1)("Nome") + " restabelecido"
                            R.Grau = "OK"
                        End If
                        Registra(R)
                    End If
                End If
                ' The acknowledgment is parked here so that, if no other process waits, the Select
                ' below sends it in this same poll. If another process is parked, TxProc hands it
                ' to the retry timer instead.
                TxProc(Processos.P_REGOK)
            ElseIf Serial.Dados(3) = 1 Then
                ' An output poll carries 64 output bytes, Dados(4) to Dados(67), into Saidas_Rx.
                For i = 0 To 63
                    Saidas_Rx(i) = Serial.Dados(i + 4)
                Next
                If Recebendo_Registros > 0 Then
                    Recebendo_Registros -= 1
                End If
            End If

            ' A poll is the only moment a command goes out. Cases that set Processo_PC to 0 finish
            ' in one message. Others move to a numbered follow-up state driven by the type 7 or 8
            ' replies below, and those that leave it unchanged resend on every poll until a reply
            ' moves them on.
            Select Case Processo_PC
                Case Processos.P_RESET
                    ' Indexes 0 to 800 are cleared, so Disparos_D161 and Sirenes_Ativas need at
                    ' least 801 entries.
                    For i = 0 To 800
                        Disparos_D161(i) = 0
                        Sirenes_Ativas(i) = False
                    Next
                    Desliga_Sirene()
                    Registra_Ap("Reset do aplicativo")                 'Reset e espera login do usuário
                    Serial.Transmite(END_MASTER & Chr(8) & Chr(Reset_Modo))
                    Processo_PC = 0
                Case Processos.P_TX_CLOCK
                    ' Seven BCD bytes: seconds, minutes, hours, weekday (Sunday = 1), day, month
                    ' and two-digit year. The Chr(7) before them matches their count.
                    Dado = BCD_Conv(Val(Format(DT, "ss"))) & BCD_Conv(Val(Format(DT, "mm"))) & BCD_Conv(Val(Format(DT, "HH"))) & BCD_Conv(Weekday(DT, vbSunday)) & BCD_Conv(Val(Format(DT, "dd"))) & BCD_Conv(Val(Format(DT, "MM"))) & BCD_Conv(Val(Format(DT, "yy")))
                    Serial.Transmite(END_MASTER & Chr(4) & Chr(0) & Chr(7) & Dado)
                    Processo_PC = 0
                Case Processos.P_REGOK
                    Serial.Transmite(END_MASTER & Chr(7))
                    Processo_PC = 0
                Case Processos.P_END_D161
                    Serial.Conv_Dword(D161_Endereco, 2)                                 'Muda o endereço de um D161
                    Serial.Transmite(END_MASTER & Chr(6) & "CHG" & Chr(Serial.Dword_H) & Chr(Serial.Dword_L))
                    Processo_PC = 0
                Case Processos.P_ALL_ON
                    ' ON and OFF send 32 bytes of 255 or 0 after the bytes 0, 0, 0, while NA and
                    ' NF send the same after 0, 0, 64. The space, Chr(32), matches the 32 bytes.
                    Dado = Space(32)
                    Dado = Dado.Replace(" ", Chr(255))
                    Serial.Transmite(END_MASTER & Chr(0) & Chr(0) & Chr(0) & " " & Dado)
                    Processo_PC = 0
                Case Processos.P_ALL_OFF
                    Dado = Space(32)
                    Dado = Dado.Replace(" ", Chr(0))
                    Serial.Transmite(END_MASTER & Chr(0) & Chr(0) & Chr(0) & " " & Dado)
                    Processo_PC = 0
                Case Processos.P_ALL_NA
                    Dado = Space(32)
                    Dado = Dado.Replace(" ", Chr(0))
                    Serial.Transmite(END_MASTER & Chr(0) & Chr(0) & Chr(64) & " " & Dado)
                    Processo_PC = 0
                Case Processos.P_ALL_NF
                    Dado = Space(32)
                    Dado = Dado.Replace(" ", Chr(255))
                    Serial.Transmite(END_MASTER & Chr(0) & Chr(0) & Chr(64) & " " & Dado)
                    Processo_PC = 0
                Case Processos.P_SETOR_ON
                    ' This is a read-modify-write of one sector bit. This step asks for the byte
                    ' of the sector's group of eight, the type 8 answer sets or clears the bit in
                    ' state 12 or 13, and state 11 writes the byte back. Setor_selecionado 19
                    ' gives group 2.
                    i = Int(Setor_selecionado / 8)
                    Serial.Transmite(END_MASTER & Chr(1) & Chr(0) & Chr(i) & Chr(1))
                    Processo_PC = 12
                Case Processos.P_SETOR_OFF
                    i = Int(Setor_selecionado / 8)
                    Serial.Transmite(END_MASTER & Chr(1) & Chr(0) & Chr(i) & Chr(1))
                    Processo_PC = 13
                ' State 11 writes Dado_Setor, built from the type 8 answer, back to the group
                ' byte.
                Case Is = 11
                    i = Int(Setor_selecionado / 8)
                    Serial.Transmite(END_MASTER & Chr(0) & Chr(0) & Chr(i) & Chr(1) & Dado_Setor)
                    Processo_PC = 0
                ' Chr(0) & Chr(128) is Conv_Int(128), followed by a count of 25 bytes. The answer
                ' is decoded in state 16.
                Case Processos.P_Dis_Time
                    Serial.Transmite(END_MASTER & Chr(1) & Chr(0) & Chr(128) & Chr(25))
                    Processo_PC = 16
                ' State 15 asks for page Reg_Dis_Proc of Dis_Set, 32 bytes each. Positions climb
                ' by 32 from 153, so page 4 reads from 281. State 17 stores the answer and returns
                ' here until all ten pages are in.
                Case Is = 15
                    Select Case Reg_Dis_Proc
                        Case Is = 0
                            Reg_Dis_Posicao = 153
                        Case Is = 1
                            Reg_Dis_Posicao = 185
                        Case Is = 2
                            Reg_Dis_Posicao = 217
                        Case Is = 3
                            Reg_Dis_Posicao = 249
                        Case Is = 4
                            Reg_Dis_Posicao = 281
                        Case Is = 5
                            Reg_Dis_Posicao = 313
                        Case Is = 6
                            Reg_Dis_Posicao = 345
                        Case Is = 7
                            Reg_Dis_Posicao = 377
                        Case Is = 8
                            Reg_Dis_Posicao = 409
                        Case Is = 9
                            Reg_Dis_Posicao = 441
                    End Select
                    Serial.Transmite(END_MASTER & Chr(1) & Conv_Int(Reg_Dis_Posicao) & " ")
                    Processo_PC = 17
                ' Ten "HH:MM" strings go back as BCD by reading their digits as hex, so "12:30"
                ' gives &H12 and &H30. Five day bytes follow, 25 in all. Processo_PC is left as
                ' is, so every poll resends until the type 7 acknowledgment moves on to state 19.
                Case Processos.P_Tx_Time
                    Dado = ""
                    For i = 0 To 9
                        Dado = Dado & Chr(CInt("&h" & Dis_Time(i).Substring(0, 2))) & Chr(CInt("&h" & Dis_Time(i).Substring(3, 2)))
                    Next
                    For i = 0 To 4
                        Dado = Dado & Chr(Dis_Day(i))
                    Next
                    Serial.Transmite(END_MASTER & Chr(0) & Chr(0) & Chr(128) & Chr(25) & Dado)
                ' State 19 writes Dis_Set page Reg_Dis_Proc to the same position state 15 reads.
                ' Page p is row p \ 2, starting at column 0 when p is even and 32 when odd. Each
                ' type 7 acknowledgment moves to the next page.
                Case Is = 19
                    Dado = ""
                    Select Case Reg_Dis_Proc
                        Case Is = 0
                            For i = 0 To 31
                                Dado = Dado & Chr(Dis_Set(0, i))
                            Next
                            Reg_Dis_Posicao = 153
                        Case Is = 1
                            For i = 0 To 31
                                Dado = Dado & Chr(Dis_Set(0, i + 32))
                            Next
                            Reg_Dis_Posicao = 185
                        Case Is = 2
                            For i = 0 To 31
                                Dado = Dado & Chr(Dis_Set(1, i))
                            Next
                            Reg_Dis_Posicao = 217
                        Case Is = 3
                            For i = 0 To 31
                                Dado = Dado & Chr(Dis_Set(1, i + 32))
                            Next
                            Reg_Dis_Posicao = 249
                        Case Is = 4
                            For i = 0 To 31
                                Dado = Dado & Chr(Dis_Set(2, i))
                            Next
                            Reg_Dis_Posicao = 281
                        Case Is = 5
                            For i = 0 To 31
                                Dado = Dado & Chr(Dis_Set(2, i + 32))
                            Next
                            Reg_Dis_Posicao = 313
                        Case Is = 6
                            For i = 0 To 31
                                Dado = Dado & Chr(Dis_Set(3, i))
                            Next
                            Reg_Dis_Posicao = 345
                        Case Is = 7
                            For i = 0 To 31
                                Dado = Dado & Chr(Dis_Set(3, i + 32))
                            Next
                            Reg_Dis_Posicao = 377
                        Case Is = 8
                            For i = 0 To 31
                                Dado = Dado & Chr(Dis_Set(4, i))
                            Next
                            Reg_Dis_Posicao = 409
                        Case Is = 9
                            For i = 0 To 31
                                Dado = Dado & Chr(Dis_Set(4, i + 32))
                            Next
                            Reg_Dis_Posicao = 441
                    End Select
                    Serial.Transmite(END_MASTER & Chr(0) & Conv_Int(Reg_Dis_Posicao) & " " & Dado)
                Case Processos.P_CTRL_OUT_ON
                    ' Conv_Int gives the output number high byte first, followed by 1 for ON or 0
                    ' for OFF.
                    Serial.Transmite(END_MASTER & Chr(10) & Conv_Int(Saida_Ctrl) & Chr(1))
                    Processo_PC = 0
                Case Processos.P_CTRL_OUT_OFF
                    Serial.Transmite(END_MASTER & Chr(10) & Conv_Int(Saida_Ctrl) & Chr(0))
                    Processo_PC = 0
                Case Processos.P_RD_SAIDAS
                    ' The output map is read one 64-byte page per poll, and "@", Chr(64), matches
                    ' the page size. Page 2 starts at 2 * 64 + 573 = 701. Reg_SetOut_Pos must be 0
                    ' when the read starts, since unpacking begins at buffer index 0.
                    Z = Reg_SetOut_Pos * 64 + 573
                    Serial.Transmite(END_MASTER & Chr(1) & Conv_Int(Z) & "@")
                Case Processos.P_WR_SAIDAS
                    Dado = ""
                    For i = 0 To 63
                        ' The same pages are written back from Buffer_Setores_Saidas, and each
                        ' type 7 acknowledgment advances Reg_SetOut_Pos.
                        Dado = Dado & Chr(Buffer_Setores_Saidas(Reg_SetOut_Pos * 64 + i))
                    Next
                    Serial.Transmite(END_MASTER & Chr(0) & Conv_Int(Reg_SetOut_Pos * 64 + 573) & "@" & Dado)
                Case Processos.P_SAIDAS_OFF
                    Dado = ""
                    For i = 0 To 63
                        ' Saidas_Tx is a 64-byte mask, and Chr(11) and Chr(12) tell OFF from ON.
                        ' Demo_Poll applies OFF as And and ON as Or.
                        Dado = Dado & Chr(Saidas_Tx(i))
                    Next
                    Serial.Transmite(END_MASTER & Chr(11) & Dado)
                    Processo_PC = 0
                Case Processos.P_SAIDAS_ON
                    Dado = ""
                    For i = 0 To 63
                        Dado = Dado & Chr(Saidas_Tx(i))
                    Next
                    Serial.Transmite(END_MASTER & Chr(12) & Dado)
                    Processo_PC = 0
                Case Processos.P_MAX_D161_RD
                    ' Two bytes at 4574 hold Max_D161, high byte first; the answer is read in the
                    ' type 8 branch.
                    Serial.Transmite(END_MASTER & Chr(1) & Conv_Int(4574) & Chr(2))
                Case Processos.P_MAX_D161_WR
                    Registra_Ap("Quantidade máxima de D161 alterada para " & Max_D161)
                    Serial.Transmite(END_MASTER & Chr(0) & Conv_Int(4574) & Chr(2) & Conv_Int(Max_D161))
                    Processo_PC = 0
                Case Processos.P_LIMPA_CENTRAL
                    Registra_Ap("Central limpa")                 'Reset e espera login do usuário
                    ' Random.Next excludes its upper bound, so the byte written is 0 to 254.
                    ' P_RESET follows on the next poll.
                    Dim A As Random = New Random
                    i = A.Next(0, 255)
                    Serial.Transmite(END_MASTER & Chr(0) & Conv_Int(4576) & Chr(1) & Chr(i))
                    Processo_PC = Processos.P_RESET
            End Select
        End If
        If Serial.Dados(2) = 7 Then
            Select Case Processo_PC
                Case Processos.P_Tx_Time
                    ' The times were accepted, so the ten Dis_Set pages follow, starting from page
                    ' 0.
                    Reg_Dis_Proc = 0
                    Processo_PC = 19
                Case Is = 19
                    Reg_Dis_Proc += 1
                    ' Pages 0 to 9 complete the write.
                    If Reg_Dis_Proc = 10 Then
                        Processo_PC = 0
                        MsgBox("Configuração de setores Ok!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
                    End If
                Case Processos.P_WR_SAIDAS
                    Reg_SetOut_Pos += 1
                    ' The output map write is done after 64 acknowledged pages.
                    If Reg_SetOut_Pos = 64 Then
                        SetOut_Com_Ok = True
                        Processo_PC = 0
                    End If
                Case Processos.P_CTRL_OUT_ON
                Case Processos.P_CTRL_OUT_OFF
                Case Processos.P_RD_SAIDAS

            End Select
        ElseIf Serial.Dados(2) = 8 Then
            Select Case Processo_PC
                Case 12, 13
                    ' Each sector has one bit in its group byte: Setor_selecionado 19 gives 2 ^ 3
                    ' = 8. State 12 sets it in the byte read from Dados(3), and state 13 clears it
                    ' with And Not. With Dados(3) = &H0F, state 12 keeps &H0F and state 13 gives
                    ' &H07.
                    Dim Reg As Integer = Int(2 ^ (Setor_selecionado Mod 8))
                    Dim DADO2 As Integer
                    Select Case Processo_PC
                        Case Is = 12
                            DADO2 = Reg Or Serial.Dados(3)
                        Case Is = 13
                            Reg = Not Reg
                            DADO2 = Reg And Serial.Dados(3)
                    End Select
                    Dado_Setor = Chr(DADO2)
                    Processo_PC = 11
                Case Is = 16
                    ' Twenty BCD bytes give an hour and a minute per time, then five day bytes
                    ' follow. Check_Time turns an unreadable pair into "00:00". Reg_Dis_Proc
                    ' restarts at page 0 for the Dis_Set read.
                    Dis_Time(0) = Check_Time(Serial.Dados(3), Serial.Dados(4))                     'Horários
                    Dis_Time(1) = Check_Time(Serial.Dados(5), Serial.Dados(6))
                    Dis_Time(2) = Check_Time(Serial.Dados(7), Serial.Dados(8))
                    Dis_Time(3) = Check_Time(Serial.Dados(9), Serial.Dados(10))
                    Dis_Time(4) = Check_Time(Serial.Dados(11), Serial.Dados(12))
                    Dis_Time(5) = Check_Time(Serial.Dados(13), Serial.Dados(14))
                    Dis_Time(6) = Check_Time(Serial.Dados(15), Serial.Dados(16))
                    Dis_Time(7) = Check_Time(Serial.Dados(17), Serial.Dados(18))
                    Dis_Time(8) = Check_Time(Serial.Dados(19), Serial.Dados(20))
                    Dis_Time(9) = Check_Time(Serial.Dados(21), Serial.Dados(22))
                    Dis_Day(0) = Serial.Dados(23)
                    Dis_Day(1) = Serial.Dados(24)
                    Dis_Day(2) = Serial.Dados(25)
                    Dis_Day(3) = Serial.Dados(26)
                    Dis_Day(4) = Serial.Dados(27)
                    Reg_Dis_Proc = 0
                    Processo_PC = 15
                Case Is = 17
                    ' Control returns to 15 to ask for the next page. For the last page the
                    ' assignment below sets 0 instead.
                    Processo_PC = 15
                    Select Case Reg_Dis_Proc
                        Case Is = 0
                            For i = 0 To 31
                                Dis_Set(0, i) = Serial.Dados(i + 3)
                            Next
                            Reg_Dis_Proc = 1
                        Case Is = 1
                            For i = 0 To 31
                                Dis_Set(0, i + 32) = Serial.Dados(i + 3)
                            Next
                            Reg_Dis_Proc = 2
                        Case Is = 2
                            For i = 0 To 31
                                Dis_Set(1, i) = Serial.Dados(i + 3)
                            Next
                            Reg_Dis_Proc = 3
                        Case Is = 3
                            For i = 0 To 31
                                Dis_Set(1, i + 32) = Serial.Dados(i + 3)
                            Next
                            Reg_Dis_Proc = 4
                        Case Is = 4
                            For i = 0 To 31
                                Dis_Set(2, i) = Serial.Dados(i + 3)
                            Next
                            Reg_Dis_Proc = 5
                        Case Is = 5
                            For i = 0 To 31
                                Dis_Set(2, i + 32) = Serial.Dados(i + 3)
                            Next
                            Reg_Dis_Proc = 6
                        Case Is = 6
                            For i = 0 To 31
                                Dis_Set(3, i) = Serial.Dados(i + 3)
                            Next
                            Reg_Dis_Proc = 7
                        Case Is = 7
                            For i = 0 To 31
                                Dis_Set(3, i + 32) = Serial.Dados(i + 3)
                            Next
                            Reg_Dis_Proc = 8
                        Case Is = 8
                            For i = 0 To 31
                                Dis_Set(4, i) = Serial.Dados(i + 3)
                            Next
                            Reg_Dis_Proc = 9
                        Case Is = 9
                            For i = 0 To 31
                                Dis_Set(4, i + 32) = Serial.Dados(i + 3)
                            Next
                            Reg_Dis_Proc = 10
                            Processo_PC = 0
                    End Select
                Case Processos.P_RD_SAIDAS
                    ' Dados(3) to Dados(66) hold page Reg_SetOut_Pos, so 64 pages fill 4096 bytes
                    ' of Buffer_Setores_Saidas.
                    For i = 0 To 63
                        Buffer_Setores_Saidas(Reg_SetOut_Pos * 64 + i) = Serial.Dados(i + 3)
                    Next
                    Reg_SetOut_Pos += 1
                    If Reg_SetOut_Pos = 64 Then

                        Dim Valor As Integer
                        ' The first 4000 bytes unpack into 500 rows of four 16-bit values, high
                        ' byte first, so bytes 1 and 2 give 258. Rows of Setores_Saidas start at
                        ' 1.
                        i = 0
                        For Z = 1 To 500
                            Valor = Buffer_Setores_Saidas(i) * 256 + Buffer_Setores_Saidas(i + 1)
                            i += 2
                            Setores_Saidas(Z, 0) = Valor

                            Valor = Buffer_Setores_Saidas(i) * 256 + Buffer_Setores_Saidas(i + 1)
                            i += 2
                            Setores_Saidas(Z, 1) = Valor

                            Valor = Buffer_Setores_Saidas(i) * 256 + Buffer_Setores_Saidas(i + 1)
                            i += 2
                            Setores_Saidas(Z, 2) = Valor

                            Valor = Buffer_Setores_Saidas(i) * 256 + Buffer_Setores_Saidas(i + 1)
                            i += 2
                            Setores_Saidas(Z, 3) = Valor

                        Next
                        SetOut_Com_Ok = True
                        Processo_PC = 0
                    End If
                Case Processos.P_MAX_D161_RD
                    ' Max_D161 comes from two bytes, high first, so 1 and 44 give 300.
                    Max_D161 = Serial.Dados(3) * 256 + Serial.Dados(4)
                    Processo_PC = 0
                ' Replies in these states carry nothing to use and are ignored.
                Case Processos.P_Dis_Time, 15, Processos.P_Tx_Time, 19, Processos.P_CTRL_OUT_ON, Processos.P_CTRL_OUT_OFF, Processos.P_WR_SAIDAS, Processos.P_SAIDAS_OFF, Processos.P_SAIDAS_ON
            End Select
        ElseIf Serial.Dados(2) = 9 Then
            ' This is the reply to P_END_D161, carrying the D161 address high byte first.
            D161_Enderecado = True
            D161_Endereco = Serial.Dados(3) * 256 + Serial.Dados(4)
        End If
    End Sub
    ''' <summary>
    ''' Id is the record's own date and time. If the BCD bytes make an invalid date, ParseExact
    ''' throws before Rows.Add and the record is dropped without notice.
    ''' </summary>
    Private Sub Registra(ByVal Reg As Registro)
        Try
            Dim DR As DataRow = Data_Eventos.NewRow
            DR.Item("Data") = Reg.Data
            DR.Item("Hora") = Reg.Hora
            DR.Item("Evento") = Reg.Evento
            DR.Item("Grau") = Reg.Grau
            ' Operador is the user logged in at reception, even for events from the central.
            DR.Item("Operador") = Log_User
            DR.Item("Id") = Date.ParseExact(Reg.Data & " " & Reg.Hora, "dd/MM/yy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
            Data_Eventos.Rows.Add(DR)
            B_Registra = 50
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The strings use the same format that ParseExact reads back into Id, with grade "CM" and the
    ''' current time.
    ''' </summary>
    Private Sub Registra_Ap(ByVal Reg As String)
        Dim DT As Date
        Dim DR As DataRow
        Try
            DT = Date.Now
            DR = Data_Eventos.NewRow
            DR.Item("Data") = Format(DT, "dd") & "/" & Format(DT, "MM") & "/" & Format(DT, "yy")
            DR.Item("Hora") = Format(DT, "HH") & ":" & Format(DT, "mm") & ":" & Format(DT, "ss")
            DR.Item("Evento") = Reg
            DR.Item("Grau") = "CM"
            DR.Item("Operador") = Log_User
            DR.Item("Id") = Date.ParseExact(DR.Item("Data") + " " + DR.Item("Hora"), "dd/MM/yy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
            Data_Eventos.Rows.Add(DR)
            B_Registra = 50                                 'Intervalo de atualizações do banco de dados
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only the first dimension is checked, and Nothing returns False, so a bad D161 or event
    ''' number never throws.
    ''' </summary>
    Private Function Indice_Valido(ByVal Vetor As Array, ByVal Indice As Integer) As Boolean
        Return Vetor IsNot Nothing AndAlso Indice >= 0 AndAlso Indice <= Vetor.GetUpperBound(0)
    End Function
    Private Function Adj(ByVal dado As Integer) As String
        ' The hex digits of a BCD byte are its decimal digits: &H25 gives "25" and &H7 gives "07".
        If dado < 10 Then
            Adj = "0" & Hex(dado)
        Else
            Adj = Hex(dado)
        End If
    End Function
    Private Function Check_Time(ByVal HH As Byte, ByVal MM As Byte) As String
        Dim H_t, M_t As Byte
        Check_Time = "00:00"

        ' A byte that is not BCD, as an erased memory's FF, reads as 00:00.
        If Byte.TryParse(Hex(HH), H_t) And Byte.TryParse(Hex(MM), M_t) AndAlso H_t < 24 And M_t < 60 Then
            ' Reading hex digits as decimal recovers the BCD value, so &H23 and &H45 give "23:45".
            ' Hours from 24 and minutes from 60 stay "00:00".
            Check_Time = Format(H_t, "00") & ":" & Format(M_t, "00")
        End If
    End Function
    Public Function Conv_Int(ByVal Dado As Integer) As String                           'Converte inteiro de 2 bytes para Char de dois e inverte a ordem do byte 
        ' With little-endian byte order, as on Windows PCs, Buf(0) is the low byte. So 4574
        ' (&H11DE) becomes Chr(&H11) & Chr(&HDE), and bits above the lowest 16 are dropped.
        Dim Buf As Byte() = BitConverter.GetBytes(Dado)
        Conv_Int = Chr(Buf(1)) & Chr(Buf(0))
    End Function
    ''' <summary>
    ''' Only one process runs at a time. If none is parked, this one becomes Processo_PC for the
    ''' next poll, the retry timer stops and 1 is returned. Otherwise 0 is returned; if the timer is
    ''' idle, the process is kept in Processo_Repete and the timer is armed for 5 seconds. Further
    ''' calls while the timer runs are not kept.
    ''' </summary>
    Public Function TxProc(ByVal Processo) As Integer
        If Processo_PC = 0 Then
            Processo_PC = Processo
            TO_Processo.Enabled = False
            Return 1
        Else
            If Not TO_Processo.Enabled Then
                TO_Processo.Interval = 5000
                TO_Processo.Enabled = True
                Processo_Repete = Processo
            End If
            Return 0
        End If
    End Function
End Class
