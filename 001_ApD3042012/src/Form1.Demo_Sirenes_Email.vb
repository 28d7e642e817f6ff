Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' Os números são os que Recebido dá a cada processo em Processo_PC.
    Public Enum Processos
        ''' <summary>
        ''' Numbers missing here (11, 12, 13, 15, 16, 17 and 19) are follow-up states used as bare
        ''' numbers by Recebido and the demo, so new members must not take them.
        ''' </summary>
        P_RESET = 1
        P_TX_CLOCK = 2
        P_REGOK = 3
        P_END_D161 = 4
        P_ALL_ON = 5
        P_ALL_OFF = 6
        P_ALL_NA = 7
        P_ALL_NF = 8
        P_SETOR_ON = 9
        P_SETOR_OFF = 10
        P_Dis_Time = 14
        P_Tx_Time = 18
        P_CTRL_OUT_ON = 20
        P_CTRL_OUT_OFF = 21
        P_RD_SAIDAS = 22
        P_WR_SAIDAS = 23
        P_SAIDAS_OFF = 24
        P_SAIDAS_ON = 25
        P_MAX_D161_RD = 26
        P_MAX_D161_WR = 27
        P_LIMPA_CENTRAL = 28
    End Enum

    ''' <summary>
    ''' This is one map panel with its picture, areas and sector labels. Carrega_Pasta disposes
    ''' Painel for Paineis 1 to 200.
    ''' </summary>
    Public Structure PainelBasico
        Public Nome As String
        Public Painel As Panel
        Public Picture As PictureBox
        Public PictureFile As String
        Public BtRetorno As Button
        Public Area() As ShapeContainer
        Public Area_Retangulo() As RectangleShape
        Public Setores() As Label
    End Structure

    ''' <summary>
    ''' Data holds "dd/MM/yy" and Hora holds "HH:mm:ss", the format ParseExact in Registra reads.
    ''' </summary>
    Public Structure Registro
        Public Data As String
        Public Hora As String
        Public Evento As String
        Public Grau As String
    End Structure

#Region "Central de demonstração"
    ''' <summary>
    ''' The demonstration version's D162: each tick it answers Recebido the way the central answers
    ''' through the serial port, from and into the Demo_ fields, until the parked process is done.
    ''' </summary>
    Private Sub Timer_Demo_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Demo.Tick
        Dim Slot, Rodada As Integer

        ' Sectors reset by the operator are reported restored.
        For Slot = 1 To 100
            ' Demo_Poll sets state 2 on P_RESET for slots that were in disparo. The restore record
            ' with Alarme 0 brings them back to 0.
            If Demo_D161_disparado(Slot) = 2 Then
                Demo_D161_disparado(Slot) = 0
                Demo_Registro(Slot, 0)
            End If
        Next

        ' A poll with the outputs each round; a read parked by Recebido is answered with its data.
        For Rodada = 1 To 200
            ' Rounds continue while a process is parked, up to 200 per tick. A paged read takes
            ' one or two rounds per page, so the 64-page output map fits in one tick.
            Select Case Processo_PC
                Case 12, 13, 16, 17, Processos.P_MAX_D161_RD
                    Demo_Leitura()
                Case Else
                    ' The array has 65 bytes: Dados(3) = 1 marks an output poll, and the 64 output
                    ' bytes follow for Recebido to copy into Saidas_Rx.
                    Dim Dados(64) As Byte
                    Dados(0) = 1
                    Array.Copy(Demo_saidas, 0, Dados, 1, 64)
                    Demo_Poll(Dados)
            End Select
            If Processo_PC = 0 Then Exit For
        Next

        ' State of every D161 that has a sector on the map: bits 1/2 disparo, 64/128 desabilitado.
        For Slot = 1 To 99 Step 2
            ' One type 4 message reports both slots of a D161. Slots 5 and 6 go as D161 3, which
            ' Recebido maps back to k = 5. Slot 5 in disparo and slot 6 disabled give 1 Or (64 *
            ' 2) = 129.
            If D161_Eventos(Slot) > 0 Or D161_Eventos(Slot + 1) > 0 Then
                Demo_Rx(4, 0, (Slot + 1) \ 2, Demo_Estado(Slot) Or (Demo_Estado(Slot + 1) * 2))
            End If
        Next
    End Sub

    ''' <summary>
    ''' A random mapped sector that is neither in disparo nor disabled is fired and its alarm record
    ''' is sent. Nothing happens when no such sector is left.
    ''' </summary>
    Private Sub Tool_Demo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Demo1.Click
        Dim Livres As New List(Of Integer)
        For Slot As Integer = 1 To 100
            If D161_Eventos(Slot) > 0 And Demo_D161_disparado(Slot) = 0 And Demo_D161_desligado(Slot) = 0 Then Livres.Add(Slot)
        Next
        If Livres.Count = 0 Then Exit Sub
        Demo_D161_disparo_rnd = Livres(New Random().Next(Livres.Count))
        Demo_D161_disparado(Demo_D161_disparo_rnd) = 1
        Demo_Registro(Demo_D161_disparo_rnd, 128)
    End Sub

    ''' <summary>
    ''' The result is 1 for disparo, with 64 added for disabled. A slot in state 2, waiting to
    ''' report its restore, reads as not in disparo.
    ''' </summary>
    Private Function Demo_Estado(ByVal Slot As Integer) As Integer
        Demo_Estado = 0
        If Demo_D161_disparado(Slot) = 1 Then Demo_Estado = 1
        If Demo_D161_desligado(Slot) = 1 Then Demo_Estado = Demo_Estado Or 64
    End Function

    ' Message from the central: 7F FE, type, data from Dados(3) on.
    Private Sub Demo_Rx(ByVal Tipo As Byte, ByVal ParamArray Dados() As Byte)
        ' Dados.CopyTo places the data from Serial.Dados(3) on. Bytes beyond the message keep what
        ' the previous message left there.
        Serial.Dados(0) = &H7F
        Serial.Dados(1) = &HFE
        Serial.Dados(2) = Tipo
        Dados.CopyTo(Serial.Dados, 3)
        ' As the serial library's receive handler does, an error in Recebido does not stop the central.
        Try
            ' Recebido reads only Serial.Dados, so the string argument is empty.
            Recebido("")
        Catch ex As Exception
        End Try
    End Sub

    ' Alarm (128) or restore (0) record of a slot, time in BCD.
    Private Sub Demo_Registro(ByVal Slot As Integer, ByVal Alarme As Byte)
        ' The layout matches Recebido: 170 at Dados(3), then seconds to year at Dados(4) to
        ' Dados(9), then Alarme Or the slot's high byte, then its low byte. Asc turns each
        ' BCD_Conv result into its byte. Slots up to 100 give a high byte of 0.
        Dim DT As Date = Date.Now
        Demo_Poll(170, Asc(BCD_Conv(DT.Second)), Asc(BCD_Conv(DT.Minute)), Asc(BCD_Conv(DT.Hour)), Asc(BCD_Conv(DT.Day)),
                  Asc(BCD_Conv(DT.Month)), Asc(BCD_Conv(DT.Year Mod 100)), Alarme Or (Slot \ 256), Slot Mod 256)
    End Sub

    ' A poll (message 6) makes Recebido send the command of the parked process; the central carries it out.
    Private Sub Demo_Poll(ByVal ParamArray Dados() As Byte)
        ' Processo_PC is saved first because Recebido clears it for one-message commands. The
        ' saved value tells which command the central must now carry out.
        Dim Processo, i, Valor As Integer
        Processo = Processo_PC
        Demo_Rx(6, Dados)
        Select Case Processo
            Case Processos.P_RESET
                For i = 0 To 100
                    ' A reset ends the disparo of fired sectors, and the next tick reports them
                    ' restored.
                    If Demo_D161_disparado(i) = 1 Then Demo_D161_disparado(i) = 2
                Next
                ' Reset_Modo 0 or 1 switches all outputs off or on; other modes leave them
                ' unchanged.
                If Reset_Modo < 2 Then
                    For i = 0 To 63
                        Demo_saidas(i) = Reset_Modo * 255
                    Next
                End If
            Case Processos.P_END_D161
                ' The central answers with the address in a type 9 message, high byte first.
                Demo_Rx(9, D161_Endereco \ 256, D161_Endereco Mod 256)
            Case Processos.P_ALL_ON, Processos.P_ALL_OFF
                For i = 0 To 100
                    Demo_D161_desligado(i) = If(Processo = Processos.P_ALL_OFF, 1, 0)
                Next
            Case 11
                For i = 0 To 7
                    ' Setor_selecionado 19 gives slots 17 to 24. A clear bit in Dado_Setor
                    ' disables its slot.
                    Valor = Int(Setor_selecionado / 8) * 8 + i + 1
                    If Valor <= 100 Then Demo_D161_desligado(Valor) = If((Asc(Dado_Setor) And (1 << i)) = 0, 1, 0)
                Next
            Case Processos.P_Tx_Time
                For i = 0 To 9
                    ' The times are stored, then acknowledged with type 7 so that Recebido moves
                    ' to state 19.
                    Demo_D161_Horario(i) = Dis_Time(i)
                Next
                For i = 0 To 4
                    Demo_D161_Horario_dia(i) = Dis_Day(i)
                Next
                Demo_Rx(7)
            Case 19
                For i = 0 To 31
                    ' Reg_Dis_Proc still names the page just sent here, because Recebido advances
                    ' it only on the type 7 that follows.
                    Demo_Dis_Set(Reg_Dis_Proc \ 2, (Reg_Dis_Proc Mod 2) * 32 + i) = Dis_Set(Reg_Dis_Proc \ 2, (Reg_Dis_Proc Mod 2) * 32 + i)
                Next
                Demo_Rx(7)
            Case Processos.P_CTRL_OUT_ON, Processos.P_CTRL_OUT_OFF
                ' Saida_Ctrl counts from 1, so output 10 is bit 1 of byte 1. The bit is cleared,
                ' then set again for ON.
                i = (Saida_Ctrl - 1) \ 8
                Demo_saidas(i) = Demo_saidas(i) And Not (1 << ((Saida_Ctrl - 1) Mod 8))
                If Processo = Processos.P_CTRL_OUT_ON Then Demo_saidas(i) = Demo_saidas(i) Or (1 << ((Saida_Ctrl - 1) Mod 8))
            Case Processos.P_RD_SAIDAS
                ' 4 values of two bytes, high byte first, per row 1 to 500; 32 values a page.
                Dim Pagina(63) As Byte
                For i = 0 To 31
                    ' Page p holds values 32p to 32p + 31, and value v is column v Mod 4 of row v
                    ' \ 4 + 1. So v = 33 is row 9, column 1. Values from 2000 on, in the second
                    ' half of page 62 and all of page 63, stay 0.
                    Valor = Reg_SetOut_Pos * 32 + i
                    If Valor < 2000 Then
                        Pagina(i * 2) = Demo_saidas_prog(Valor \ 4 + 1, Valor Mod 4) \ 256
                        Pagina(i * 2 + 1) = Demo_saidas_prog(Valor \ 4 + 1, Valor Mod 4) Mod 256
                    End If
                Next
                Demo_Rx(8, Pagina)
            Case Processos.P_WR_SAIDAS
                For i = 0 To 31
                    Valor = Reg_SetOut_Pos * 32 + i
                    If Valor < 2000 Then
                        ' The buffer holds two bytes per value, so value v sits at bytes 2v and 2v
                        ' + 1.
                        Demo_saidas_prog(Valor \ 4 + 1, Valor Mod 4) = Buffer_Setores_Saidas(Valor * 2) * 256 + Buffer_Setores_Saidas(Valor * 2 + 1)
                    End If
                Next
                Demo_Rx(7)
            Case Processos.P_SAIDAS_OFF, Processos.P_SAIDAS_ON
                For i = 0 To 63
                    If Processo = Processos.P_SAIDAS_ON Then
                        ' ON sets the mask bits, while OFF keeps only the bits set in Saidas_Tx.
                        ' That is why Silencia sends the inverted siren mask.
                        Demo_saidas(i) = Demo_saidas(i) Or Saidas_Tx(i)
                    Else
                        Demo_saidas(i) = Demo_saidas(i) And Saidas_Tx(i)
                    End If
                Next
            Case Processos.P_MAX_D161_WR
                ' Kept as the central keeps it, across restarts of the program.
                My.Settings.Demo_Max_D161 = Max_D161
                My.Settings.Save()
            Case Processos.P_LIMPA_CENTRAL
                ' This clears everything the demo central stores. The counts given require at
                ' least 101, 6 and 65 entries in those arrays.
                Array.Clear(Demo_D161_disparado, 0, 101)
                Array.Clear(Demo_D161_desligado, 0, 101)
                Array.Clear(Demo_D161_Horario_dia, 0, 6)
                Array.Clear(Demo_Dis_Set, 0, Demo_Dis_Set.Length)
                Array.Clear(Demo_saidas, 0, 65)
                Array.Clear(Demo_saidas_prog, 0, Demo_saidas_prog.Length)
                For i = 0 To 9
                    Demo_D161_Horario(i) = "00:00"
                Next
        End Select
    End Sub

    ' Reply (message 8) to the read that Recebido sent for Processo_PC.
    Private Sub Demo_Leitura()
        Dim i, Valor As Integer
        Select Case Processo_PC
            Case 12, 13
                ' Bit set: sector switched on.
                Valor = 0
                For i = 0 To 7
                    ' Slots above 100 read as switched on.
                    Dim Slot As Integer = Int(Setor_selecionado / 8) * 8 + i + 1
                    If Slot > 100 OrElse Demo_D161_desligado(Slot) = 0 Then Valor = Valor Or (1 << i)
                Next
                Demo_Rx(8, Valor)
            Case 16
                Dim Horarios(24) As Byte
                For i = 0 To 9
                    ' Reading the "HH:MM" digits as hex restores the BCD bytes, so "07:45" becomes
                    ' &H07 and &H45. This gives the 25 bytes that state 16 reads.
                    Horarios(i * 2) = CInt("&h" & Demo_D161_Horario(i).Substring(0, 2))
                    Horarios(i * 2 + 1) = CInt("&h" & Demo_D161_Horario(i).Substring(3, 2))
                Next
                For i = 0 To 4
                    Horarios(20 + i) = Demo_D161_Horario_dia(i)
                Next
                Demo_Rx(8, Horarios)
            Case 17
                Dim Pagina(31) As Byte
                For i = 0 To 31
                    ' The page is laid out as state 19 wrote it.
                    Pagina(i) = Demo_Dis_Set(Reg_Dis_Proc \ 2, (Reg_Dis_Proc Mod 2) * 32 + i)
                Next
                Demo_Rx(8, Pagina)
            Case Processos.P_MAX_D161_RD
                ' The value comes from the setting kept across restarts and is sent high byte
                ' first, as P_MAX_D161_RD decodes it.
                Demo_Rx(8, My.Settings.Demo_Max_D161 \ 256, My.Settings.Demo_Max_D161 Mod 256)
        End Select
    End Sub
#End Region

#Region "Sirenes e saídas"
    ''' <summary>
    ''' Bits of the central's outputs that Data_CFG_Sirenes names (outputs of the map, as in
    ''' Saida_Sel; a number that names no output is left out), or Nothing when no siren is configured.
    ''' </summary>
    Private Function Sirenes() As Byte()
        Dim Mascara(64) As Byte
        Dim Saida As Integer
        Dim Tem As Boolean = False
        For Each Sirene As DataRow In Data_CFG_Sirenes.Rows
            ' Saida is a Data_CFG_Saidas row number counted from 1. An empty or out-of-range value
            ' is skipped.
            Dim Numero As Double = Val(Sirene("Saida") & "")
            If Numero >= 1 AndAlso Numero <= Data_CFG_Saidas.Rows.Count Then
                With Data_CFG_Saidas.Rows(CInt(Numero) - 1)
                    ' D161 n owns outputs 2n - 1 (Saida "1") and 2n. D161 3 with Saida "2" is
                    ' output 6, bit 5 of byte 0; with Saida "1" it is output 5, bit 4.
                    Saida = CInt(.Item("D161")) * 2
                    If Saida > 0 Then
                        If .Item("Saida") = "1" Then Saida -= 1
                        Mascara((Saida - 1) \ 8) = Mascara((Saida - 1) \ 8) Or (1 << ((Saida - 1) Mod 8))
                        Tem = True
                    End If
                End With
            End If
        Next
        ' Mascara has 65 entries, and callers use the first 64.
        If Tem Then Return Mascara
        Return Nothing
    End Function

    ' Saidas_Tx is filled once the process is parked, so a pending command keeps its data.
    Private Sub Liga_Sirene()
        Dim Mascara() As Byte = Sirenes()
        If Mascara IsNot Nothing AndAlso TxProc(Processos.P_SAIDAS_ON) = 1 Then
            Array.Copy(Mascara, Saidas_Tx, 64)
            Sirene_on = True
        End If
    End Sub

    Private Sub Silencia()
        Dim Mascara() As Byte = Sirenes()
        If Mascara IsNot Nothing AndAlso TxProc(Processos.P_SAIDAS_OFF) = 1 Then
            For i As Integer = 0 To 63
                ' With the inverted mask, OFF keeps every bit except the sirens (as Demo_Poll
                ' applies it), so other outputs keep their state.
                Saidas_Tx(i) = Not Mascara(i)
            Next
            Sirene_on = False
        End If
    End Sub

    Private Sub Desliga_Sirene()
        ' Silencing is sent only after a start was accepted.
        If Sirene_on Then Silencia()
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click, ToolStripMenuItem6.Click
        ' log_Ok &HFF allows everything. Otherwise bit 2 is needed to configure the central.
        If (log_Ok <> &HFF) And ((log_Ok And 2) = 0) Then
            MsgBox("Este usuário não tem permissão para configurar a central!", MsgBoxStyle.Critical)

        Else
            ' One handler serves both items: ToolStripMenuItem5 switches every output on, and the
            ' other switches them off.
            Dim Liga As Boolean = sender Is ToolStripMenuItem5
            For i As Integer = 0 To 63
                Saidas_Tx(i) = If(Liga, 255, 0)
            Next
            If Liga Then
                TxProc(Processos.P_SAIDAS_ON)
                Registra_Ap("Todas as saídas ligadas")
            Else
                TxProc(Processos.P_SAIDAS_OFF)
                Registra_Ap("Todas as saídas desligadas")
            End If
        End If
    End Sub

    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        ' The early exit on the current mode stops the reset of SelectedIndex after a refusal from
        ' asking again.
        If ToolStripComboBox2.SelectedIndex = Reset_Modo Then Exit Sub
        If (log_Ok <> &HFF) And ((log_Ok And 2) = 0) Then
            MsgBox("Este usuário não tem permissão para configurar a central!", MsgBoxStyle.Critical)
            ToolStripComboBox2.SelectedIndex = Reset_Modo
        Else
            ' Saving to the settings lets the mode survive a restart.
            Reset_Modo = ToolStripComboBox2.SelectedIndex
            My.Settings.Reset_MD = Reset_Modo
            My.Settings.Save()
        End If
    End Sub

    Private Sub LimpaCentralToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LimpaCentralToolStripMenuItem.Click
        If (log_Ok <> &HFF) And ((log_Ok And 2) = 0) Then
            MsgBox("Este usuário não tem permissão para configurar a central!", MsgBoxStyle.Critical)

        ElseIf MsgBox("Todas as configurações da central serão apagadas, deseja continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' After the erase, Recebido moves Processo_PC to P_RESET, so the central is reset on
            ' the following poll.
            TxProc(Processos.P_LIMPA_CENTRAL)
        End If
    End Sub
#End Region

#Region "Email"
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' Index 1 means e-mail on. A selection that already matches the setting exits without
        ' asking.
        If (ToolStripComboBox1.SelectedIndex = 1) = My.Settings.Email Then Exit Sub
        ' Bit 4 of log_Ok is needed to configure the program.
        If (log_Ok <> &HFF) And ((log_Ok And 4) = 0) Then
            MsgBox("Este usuário não tem permissão para configurar o aplicativo!", MsgBoxStyle.Critical)
        Else
            My.Settings.Email = (ToolStripComboBox1.SelectedIndex = 1)
            My.Settings.Save()
        End If
        Ativa_Email()
    End Sub

    ''' <summary>
    ''' Sends Texto from the origin to every destination with the subject and text of the message;
    ''' a failure is logged and the text dropped.
    ''' </summary>
    Private Sub Envia_Email(ByVal Texto As String)
        ' Str_Email is cleared first, so its text is dropped even when sending fails.
        Str_Email = ""
        Try
            ' The origin is the first row. Without one, the exception is logged and nothing is
            ' sent.
            With Data_Email_Origem.Rows(0)
                Dim Smtp As New System.Net.Mail.SmtpClient(.Item("SMTP"), CInt(.Item("PORT")))
                ' Credentials are set only when a password is given.
                If .Item("Senha") & "" <> "" Then Smtp.Credentials = New System.Net.NetworkCredential(CStr(.Item("Email")), CStr(.Item("Senha")))
                For Each Destino As DataRow In Data_Email_Destino.Rows
                    Dim Mensagem As New System.Net.Mail.MailMessage(CStr(.Item("Email")), CStr(Destino("Email")))
                    If Data_Email_Mensagem.Rows.Count > 0 Then
                        Mensagem.Subject = Data_Email_Mensagem.Rows(0)("Assunto") & ""
                        ' The subject and text come from the first row of Data_Email_Mensagem,
                        ' with a line break before Texto.
                        Mensagem.Body = Data_Email_Mensagem.Rows(0)("Texto") & vbCrLf
                    End If
                    Mensagem.Body &= Texto
                    ' A failed Send jumps to the Catch, so the remaining destinations get nothing.
                    Smtp.Send(Mensagem)
                Next
            End With
        Catch ex As Exception
            Registra_Ap("Falha no envio de email: " & ex.Message)
        End Try
    End Sub

    Private Sub Email_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailDeOrigemToolStripMenuItem.Click, EmailsDeDestinoToolStripMenuItem.Click, CorpoDoEmailToolStripMenuItem.Click, ToolStripMenuItem9.Click
        ' The menu item's text becomes the window title.
        Dim Titulo As String = CType(sender, ToolStripMenuItem).Text
        If (log_Ok <> &HFF) And ((log_Ok And 4) = 0) Then
            MsgBox("Este usuário não tem permissão para configurar o aplicativo!", MsgBoxStyle.Critical)
        ElseIf sender Is EmailDeOrigemToolStripMenuItem Then
            Call New Form_Tabela(Data_Email_Origem, Arq_Email_Origem, Titulo).ShowDialog()
        ElseIf sender Is EmailsDeDestinoToolStripMenuItem Then
            Call New Form_Tabela(Data_Email_Destino, Arq_Email_Destino, Titulo).ShowDialog()
        ElseIf sender Is CorpoDoEmailToolStripMenuItem Then
            Call New Form_Tabela(Data_Email_Mensagem, Arq_Email_Mensagem, Titulo).ShowDialog()
        Else
            Call New Form_Tabela(Data_CFG_Saidas_Reset, Arq_CFG_Saidas_Reset, Titulo, True).ShowDialog()
        End If
    End Sub
#End Region

#Region "Janelas e projeto"
    ' Form2 and Help1 close by disposing themselves, so they open as windows of their own, not as dialogs.
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        Form2.Show()
    End Sub

    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton18.Click
        Help1.Show()
    End Sub

    ''' <summary>
    ''' Copies the chosen project's Paineis.xml, Setores.xml, Saidas.xml and panel pictures next to
    ''' the program and draws its map in place of the old one.
    ''' </summary>
    Private Sub Load_Projeto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Load_Projeto.Click
        If (log_Ok <> &HFF) And ((log_Ok And 4) = 0) Then
            MsgBox("Este usuário não tem permissão para configurar o aplicativo!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Only a Paineis.xml can be picked, and its folder is the project.
        OpenFileDialog1.FileName = "Paineis.xml"
        OpenFileDialog1.Filter = "Projeto (Paineis.xml)|Paineis.xml"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Carrega_Pasta(IO.Path.GetDirectoryName(OpenFileDialog1.FileName))
    End Sub

    Public Sub Carrega_Pasta(ByVal Origem As String)
        Dim Destino As String = My.Application.Info.DirectoryPath
        ' A project already in the program's folder is only reloaded, not copied.
        If IO.Path.GetFullPath(Origem) <> IO.Path.GetFullPath(Destino) Then
            ' The chosen project is first read as the program reads it; one that can't be read is refused.
            Dim Paineis_Novos As DataTable = Data_Painel_Bk.Clone()
            Try
                Paineis_Novos.ReadXml(IO.Path.Combine(Origem, "Paineis.xml"))
                Data_Setores.Clone().ReadXml(IO.Path.Combine(Origem, "Setores.xml"))
                Data_Saidas.Clone().ReadXml(IO.Path.Combine(Origem, "Saidas.xml"))
                For Each Painel_Row As DataRow In Paineis_Novos.Rows
                    If Painel_Row("Objeto") = False AndAlso Painel_Row("Picture") <> "" Then
                        ' Picture is joined to the folder with no separator added, so its value
                        ' must carry its own leading one.
                        Using fs As New IO.FileStream(Origem & Painel_Row("Picture"), IO.FileMode.Open)
                            Image.FromStream(fs).Dispose()
                        End Using
                    End If
                Next
            Catch ex As Exception
                MsgBox("O projeto de " & Origem & " não pode ser carregado: " & ex.Message, MsgBoxStyle.Critical)
                Exit Sub
            End Try
            For Each Arquivo As String In {"Paineis.xml", "Setores.xml", "Saidas.xml"}
                IO.File.Copy(IO.Path.Combine(Origem, Arquivo), IO.Path.Combine(Destino, Arquivo), True)
            Next
            For Each Painel_Row As DataRow In Paineis_Novos.Rows
                If Painel_Row("Objeto") = False AndAlso Painel_Row("Picture") <> "" Then
                    IO.File.Copy(Origem & Painel_Row("Picture"), Destino & Painel_Row("Picture"), True)
                End If
            Next
        End If
        ' The old panels are removed and disposed before the map is read again.
        For i As Integer = 1 To 200
            If Paineis(i).Painel IsNot Nothing Then
                Me.Controls.Remove(Paineis(i).Painel)
                Paineis(i).Painel.Dispose()
                Paineis(i).Painel = Nothing
            End If
        Next
        ' The tables are cleared and read again from the Arq_ files, then Carrega_Projeto draws
        ' the map.
        Data_Painel_Bk.Clear()
        Data_Setores.Clear()
        Data_Saidas.Clear()
        Data_Painel_Bk.ReadXml(Arq_Painel_Bk)
        Data_Setores.ReadXml(Arq_Setores)
        Data_Saidas.ReadXml(Arq_Saidas)
        Carrega_Projeto()
        Registra_Ap("Projeto carregado de " & Origem)
    End Sub

    Private Sub FecharToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FecharToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Serial.ConectaSerial("Nenhuma")
        ' WriteSchema stores the schema with the data, so the file reads back with its column
        ' types.
        Ds.WriteXml(Arq_Eventos, XmlWriteMode.WriteSchema)
    End Sub
#End Region

End Class
