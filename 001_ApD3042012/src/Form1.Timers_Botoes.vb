' Drives the main form's periodic work and its toolbar and menu commands. Timer_Clock polls
' TxProc. TimerComD161 ages per-position link counters. TimerApSetores reads Setores_D161,
' Disparos_D161, Comunicacao_D161 and Saidas_Rx to colour the sector and output labels and lines
' on panel 1, start or stop the siren, send pending email and save the event dataset after a
' countdown. Sector and output positions are derived the same way throughout: D161 times 2, minus
' 1 when Entrada or Saida is "1". Command handlers gate on log_Ok: &HFF passes every check,
' otherwise bit 1 allows reset, bit 2 central setup and bit 4 application setup.
Imports System.IO.Ports
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Net.Mail
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' Esta rotina gera uma string que representa o byte enviado como parâmetro
    Public Function BCD_Conv(ByVal Dado As Byte) As String
        ' Packs a value from 0 to 99 as two BCD digits, so 45 becomes 4*16+5 = &H45.
        BCD_Conv = Chr(Int(Dado / 10) * 16 + Dado Mod 10)
    End Function

#Region "Timers"

    Private Sub Timer_Clock_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Clock.Tick

        ' Only a return of exactly 1 selects the long interval; any other result, including 0,
        ' keeps the one-second poll.
        If TxProc(Processos.P_TX_CLOCK) = 1 Then
            Timer_Clock.Interval = 60000 'Caso uma mensagem de clock seja enviada ao D161, o intervalo é aumentado para 1 minuto
        Else
            Timer_Clock.Interval = 1000 'Caso contrário, roda rápido para testar se há outras requisições a fazer. Logo após, é aumentado para mensagem de clock
        End If

    End Sub

    ''' <summary>
    ''' Counts every nonzero entry from 1 to 500 down by one per tick, stopping at zero; a position
    ''' whose counter is not set again reaches zero after as many ticks as its value, and
    ''' TimerApSetores then paints it gray.
    ''' </summary>
    Private Sub TimerComD161_Tick(sender As Object, e As EventArgs) Handles TimerComD161.Tick
        Dim cont As Integer
        For cont = 1 To 500
            If Comunicacao_D161(cont) > 0 Then
                Comunicacao_D161(cont) -= 1
            End If
        Next cont

    End Sub

    ''' <summary>
    ''' Acts as a one-shot: it disables itself and clears Processo_PC, which the demo reset branch
    ''' waits on in its DoEvents loop.
    ''' </summary>
    Private Sub TO_Processo_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TO_Processo.Tick
        TO_Processo.Enabled = False
        Processo_PC = 0
    End Sub

    ''' <summary>
    ''' Each tick repaints every sector and output, then flips Pisca, so firing states alternate
    ''' between two looks on successive ticks.
    ''' </summary>
    Private Sub TimerApSetores_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerApSetores.Tick
        Dim Cor As Color
        Dim cont, pos As Integer
        Dim Mascara() As Byte
        Dim aux As Integer
        Dim ctrl As Control
        Dim Lb As Label
        Dim Linhas(10) As LineShape
        Dim Containers(10) As ShapeContainer
        Dim Tag_Str As String
        Dim Disparo As Boolean
        Dim Pos_Setor, Estado_Saida As Integer
        Dim Lista_Setores As String
        Dim Setores() As String
        Dim cont2 As Integer

        ' Mascara(n) is 2^n and picks bit n of a Saidas_Rx byte.
        Mascara = {1, 2, 4, 8, 16, 32, 64, 128}
        Disparo = False

        ' Rows(cont - 1) is read for cont 1 to 1000, so Data_CFG_Setores must hold at least 1000
        ' rows; rows whose D161 is "0" are skipped.
        For cont = 1 To 1000
            If Data_CFG_Setores.Rows(cont - 1)("D161") <> "0" Then
                ' Each D161 unit has two positions, e.g. D161 = 3 gives pos 6, or 5 when Entrada
                ' is "1".
                pos = CInt(Data_CFG_Setores.Rows(cont - 1)("D161")) * 2

                If Data_CFG_Setores.AsEnumerable.ElementAtOrDefault(cont - 1)("Entrada") = "1" Then pos -= 1

                Lb = Nothing
                ' Cleared per sector so lines found for the previous sector are not recoloured
                ' with this one's colour.
                For aux = 0 To 10
                    Containers(aux) = Nothing
                    Linhas(aux) = Nothing
                Next

                ' Controls are matched by Tag: "Lb<n>" for the label, "Setor<n>" for the main line
                ' and "subitem - Setor<n> - k" for up to ten sub-lines; the first shape of each
                ' container is taken as its LineShape, and if two controls share a tag the last
                ' one wins.
                For Each ctrl In Paineis(1).Picture.Controls
                    If TypeOf ctrl Is Label Then
                        If ctrl.Tag = "Lb" & cont Then
                            Lb = ctrl
                        End If
                    End If

                    If TypeOf ctrl Is ShapeContainer Then
                        If ctrl.Tag = "Setor" & cont Then
                            Containers(0) = ctrl
                            Linhas(0) = Containers(0).Shapes(0)
                        End If
                        If ctrl.Tag = "subitem - Setor" & Format(cont, "") & " - 1" Then
                            Containers(1) = ctrl
                            Linhas(1) = Containers(1).Shapes(0)
                        End If
                        If ctrl.Tag = "subitem - Setor" & Format(cont, "") & " - 2" Then
                            Containers(2) = ctrl
                            Linhas(2) = Containers(2).Shapes(0)
                        End If
                        If ctrl.Tag = "subitem - Setor" & Format(cont, "") & " - 3" Then
                            Containers(3) = ctrl
                            Linhas(3) = Containers(3).Shapes(0)
                        End If
                        If ctrl.Tag = "subitem - Setor" & Format(cont, "") & " - 4" Then
                            Containers(4) = ctrl
                            Linhas(4) = Containers(4).Shapes(0)
                        End If
                        If ctrl.Tag = "subitem - Setor" & Format(cont, "") & " - 5" Then
                            Containers(5) = ctrl
                            Linhas(5) = Containers(5).Shapes(0)
                        End If
                        If ctrl.Tag = "subitem - Setor" & Format(cont, "") & " - 6" Then
                            Containers(6) = ctrl
                            Linhas(6) = Containers(6).Shapes(0)
                        End If
                        If ctrl.Tag = "subitem - Setor" & Format(cont, "") & " - 7" Then
                            Containers(7) = ctrl
                            Linhas(7) = Containers(7).Shapes(0)
                        End If
                        If ctrl.Tag = "subitem - Setor" & Format(cont, "") & " - 8" Then
                            Containers(8) = ctrl
                            Linhas(8) = Containers(8).Shapes(0)
                        End If
                        If ctrl.Tag = "subitem - Setor" & Format(cont, "") & " - 9" Then
                            Containers(9) = ctrl
                            Linhas(9) = Containers(9).Shapes(0)
                        End If
                        If ctrl.Tag = "subitem - Setor" & Format(cont, "") & " - 10" Then
                            Containers(10) = ctrl
                            Linhas(10) = Containers(10).Shapes(0)
                        End If
                    End If
                Next
                ' A sector with no label on panel 1, as in a project loaded without it, keeps its
                ' lines and sirens on a label that is not shown.
                If Lb Is Nothing Then Lb = New Label

                ' The state is chosen in three steps, each overriding the last: the raw
                ' Setores_D161 value, then 2 if Disparos_D161 is 1, then 0 if the link counter is
                ' 0. For example, state 5 with disparo 1 and counter 3 gives 2, but with counter 0
                ' it gives 0.
                aux = Setores_D161(pos)
                If Disparos_D161(pos) = 1 Then aux = 2
                If Comunicacao_D161(pos) = 0 Then aux = 0

                ' In the Pisca phase a firing sector shows red on white; in the other phase it
                ' shows light pink. Liga_Sirene is called only in the Pisca phase, and only once
                ' per sector while Sirenes_Ativas(cont) stays true.
                If Pisca Then
                    Select Case aux
                        Case 0
                            Lb.BackColor = Color.Gray
                            Lb.ForeColor = Color.White
                            Cor = Color.Gray
                        Case 1
                            Lb.BackColor = Color.Blue
                            Lb.ForeColor = Color.White
                            ' State 1 clears the sector's siren flag, so a later firing of this
                            ' sector starts the siren again.
                            Sirenes_Ativas(cont) = False
                            Cor = Color.Cyan
                        Case 2
                            Lb.BackColor = Color.Red
                            Lb.ForeColor = Color.White
                            If Not Sirenes_Ativas(cont) Then
                                Sirenes_Ativas(cont) = True
                                Liga_Sirene()
                            End If
                            Disparo = True
                            Cor = Color.Red
                        Case 3
                            Lb.BackColor = Color.Yellow
                            Lb.ForeColor = Color.Black
                            Cor = Color.Yellow
                        Case 4
                        Case 5
                            Lb.BackColor = Color.Black
                            Lb.ForeColor = Color.LightGreen
                            Cor = Color.Green
                    End Select
                Else
                    Select Case aux
                        Case 0
                            Lb.BackColor = Color.Gray
                            Lb.ForeColor = Color.White
                            Cor = Color.Gray
                        Case 1
                            Lb.BackColor = Color.Blue
                            Lb.ForeColor = Color.White
                            Cor = Color.Cyan
                        Case 2
                            Lb.BackColor = Color.LightPink
                            Lb.ForeColor = Color.Red
                            Cor = Color.LightPink
                            Disparo = True
                        Case 3
                            Lb.BackColor = Color.Yellow
                            Lb.ForeColor = Color.Black
                            Cor = Color.Yellow
                        Case 5
                            Lb.BackColor = Color.Black
                            Lb.ForeColor = Color.LightGreen
                            Cor = Color.Green
                    End Select
                End If

                ' Every line found for the sector takes the same colour as its label.
                For aux = 0 To 10
                    If Linhas(aux) IsNot Nothing Then
                        Linhas(aux).BorderColor = Cor
                    End If
                Next
            End If
        Next

        ' Flipped after all sectors are drawn, so one tick paints every sector in the same phase.
        If Pisca Then
            Pisca = False
        Else
            Pisca = True
        End If

        ' Disparo is set by state 2 in both phases, so the siren is switched off only on a tick
        ' where no sector is firing.
        If Not Disparo Then
            Desliga_Sirene()
        End If

        ' Output labels are tagged "Sd<n>", and n selects row n-1 of Data_CFG_Saidas, Data_Saidas
        ' and Data_CFG_Saidas_Reset. Every label on panel 1 needs a Tag of at least two characters
        ' for the Substring check.
        For Each ctrl In Paineis(1).Picture.Controls
            If TypeOf ctrl Is Label Then
                Tag_Str = ctrl.Tag
                If Tag_Str.Substring(0, 2) = "Sd" Then
                    Lb = ctrl
                    cont = Tag_Str.Substring(2)

                    If Data_CFG_Saidas.AsEnumerable.ElementAtOrDefault(cont - 1)("D161") <> "0" Then
                        Lb.BackColor = Color.LightYellow
                        ' The extra decrement makes the index zero-based. For example, D161 = 5
                        ' with Saida "1" gives 10-1-1 = 8, which is byte 1, bit 0; with Saida "0"
                        ' it gives 9, which is byte 1, bit 1.
                        pos = CInt(Data_CFG_Saidas.Rows(cont - 1)("D161")) * 2
                        If Data_CFG_Saidas.AsEnumerable.ElementAtOrDefault(cont - 1)("Saida") = "1" Then pos -= 1
                        pos -= 1

                        aux = Int(pos / 8)
                        If (Saidas_Rx(aux) And Mascara(pos Mod 8)) <> 0 Then
                            ' Visible outputs show the relay state as the xon or xoff image;
                            ' hidden ones show "on" only through the GreenYellow background.
                            If Data_Saidas.AsEnumerable.ElementAtOrDefault(cont - 1)("Visivel") = True Then
                                Lb.Image = My.Resources.xon
                            Else
                                Lb.BackColor = Color.GreenYellow
                            End If
                        ElseIf Data_Saidas.AsEnumerable.ElementAtOrDefault(cont - 1)("Visivel") = True Then
                            Lb.Image = My.Resources.xoff
                        End If

                        ' Setores is a comma-separated list of sector numbers, each converted with
                        ' CInt and mapped to a position as above. Only state 3 (firing) latches:
                        ' before that, a later sector in state 5 or 3 overwrites an earlier
                        ' result. An empty list leaves the background set above.
                        Lista_Setores = Data_CFG_Saidas_Reset.Rows(cont - 1)("Setores")
                        If Lista_Setores IsNot Nothing Then
                            If Lista_Setores.Length > 0 Then
                                Setores = Lista_Setores.Split(","c)
                                Estado_Saida = 0
                                For cont2 = 0 To Setores.Length - 1
                                    Pos_Setor = CInt(Data_CFG_Setores.Rows(CInt(Setores(cont2)) - 1)("D161")) * 2
                                    If Data_CFG_Setores.AsEnumerable.ElementAtOrDefault(CInt(Setores(cont2)) - 1)("Entrada") = "1" Then Pos_Setor -= 1

                                    If Estado_Saida <> 3 Then
                                        If Setores_D161(Pos_Setor) = 5 Then Estado_Saida = 1
                                        If Setores_D161(Pos_Setor) = 3 Then Estado_Saida = 2
                                        If Disparos_D161(Pos_Setor) = 1 Then Estado_Saida = 3
                                    End If

                                    Select Case Estado_Saida
                                        Case 1
                                            Lb.BackColor = Color.LightGreen
                                        Case 2
                                            Lb.BackColor = Color.Yellow
                                        Case 3
                                            ' Pisca has already been flipped, so a firing output
                                            ' alternates between LightPink and LightCyan on
                                            ' successive ticks.
                                            If Not Pisca Then
                                                Lb.BackColor = Color.LightPink
                                            Else
                                                Lb.BackColor = Color.LightCyan
                                            End If
                                        Case Else
                                            Lb.BackColor = Color.LightCyan
                                    End Select
                                Next
                            End If
                        End If
                    Else
                        ' An output with D161 "0" has no central position and is drawn silver,
                        ' with the ldoff image when visible.
                        Lb.BackColor = Color.Silver
                        If Data_Saidas.AsEnumerable.ElementAtOrDefault(cont - 1)("Visivel") = True Then
                            Lb.Image = My.Resources.ldoff
                        End If
                    End If
                End If
            End If
        Next

        ' Pending email is sent only while no records are being received. Both operands of And are
        ' evaluated, so Str_Email must not be Nothing.
        If Str_Email.Length > 0 And Recebendo_Registros = 0 Then
            Envia_Email(Str_Email)
        End If

        ' B_Registra is a countdown measured in idle ticks: with B_Registra = 3 and no records
        ' arriving, Ds is written with its schema to Arq_Eventos on the third tick, and never
        ' while Recebendo_Registros is nonzero.
        If Recebendo_Registros = 0 AndAlso B_Registra > 0 Then
            B_Registra -= 1
            If B_Registra = 0 Then
                Ds.WriteXml(Arq_Eventos, XmlWriteMode.WriteSchema)
            End If
        End If
    End Sub

#End Region

#Region "Botões"
    'Botão para resetar relés da central
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' Reset requires full access (&HFF) or bit value 1 in log_Ok.
        If (log_Ok <> &HFF) And ((log_Ok And 1) = 0) Then
            MsgBox("Este usuário não tem permissão para resetar a central!", MsgBoxStyle.Critical)

        Else
            Silencia()


            ' Demo mode simulates the reset locally: entries at 1 become 2 and all others 0,
            ' firing flags and siren flags 0 to 800 are cleared, and after Processo_PC clears the
            ' outputs are all switched off (Reset_Modo 0) or on (1); any other Reset_Modo sends
            ' nothing.
            If My.Settings.Demo_Mode Then
                Dim cont1 As Integer

                For cont1 = 0 To 100
                    If Demo_D161_disparado(cont1) = 1 Then
                        Demo_D161_disparado(cont1) = 2
                    Else
                        Demo_D161_disparado(cont1) = 0
                    End If

                Next

                For cont1 = 0 To 800
                    Disparos_D161(cont1) = 0
                    Sirenes_Ativas(cont1) = False
                Next

                Desliga_Sirene()

                Registra_Ap("Reset do aplicativo")

                ' DoEvents keeps the UI and timers such as TO_Processo running during the wait;
                ' the loop ends only once Processo_PC becomes 0.
                Do
                    Application.DoEvents()
                Loop Until Processo_PC = 0

                Select Case Reset_Modo
                    Case 0
                        Dim cont As Integer
                        For cont = 0 To 63
                            Saidas_Tx(cont) = 0
                        Next
                        TxProc(Processos.P_SAIDAS_OFF)
                    Case 1
                        Dim cont As Integer
                        For cont = 0 To 63
                            Saidas_Tx(cont) = 255
                        Next
                        TxProc(Processos.P_SAIDAS_ON)
                End Select

            Else
                ' If TxProc returns 0, To_RESET retries Processo_Repete on each tick until it
                ' returns 1.
                If TxProc(Processos.P_RESET) = 0 Then
                    To_RESET.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub SetoresNoMapaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetoresNoMapaToolStripMenuItem.Click
        ' Application setup needs bit value 4 in log_Ok, or full access.
        If (log_Ok <> &HFF) And ((log_Ok And 4) = 0) Then
            MsgBox("Este usuário não tem permissão para configurar o aplicativo!", MsgBoxStyle.Critical)

        Else
            Form3.ShowDialog()
        End If
    End Sub

    Private Sub TodosLigadosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TodosLigadosToolStripMenuItem.Click
        ' Central setup needs bit value 2 in log_Ok, or full access.
        If (log_Ok <> &HFF) And ((log_Ok And 2) = 0) Then
            MsgBox("Este usuário não tem permissão para configurar a central!", MsgBoxStyle.Critical)

        Else
            TxProc(Processos.P_ALL_ON)
            Registra_Ap("Todos os setores ligados")
        End If
    End Sub

    Private Sub TodosDesligadosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TodosDesligadosToolStripMenuItem.Click
        If (log_Ok <> &HFF) And ((log_Ok And 2) = 0) Then
            MsgBox("Este usuário não tem permissão para configurar a central!", MsgBoxStyle.Critical)

        Else
            TxProc(Processos.P_ALL_OFF)
            Registra_Ap("Todos os setores desligados")
        End If
    End Sub

    Private Sub LógicaNormalAbertoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LógicaNormalAbertoToolStripMenuItem.Click
        If (log_Ok <> &HFF) And ((log_Ok And 2) = 0) Then
            MsgBox("Este usuário não tem permissão para configurar a central!", MsgBoxStyle.Critical)

        Else
            TxProc(Processos.P_ALL_NA)
            Registra_Ap("Todos os setores com lógica de entrada normal aberto")
        End If
    End Sub

    Private Sub LógicaNormalFechadoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LógicaNormalFechadoToolStripMenuItem.Click
        If (log_Ok <> &HFF) And ((log_Ok And 2) = 0) Then
            MsgBox("Este usuário não tem permissão para configurar a central!", MsgBoxStyle.Critical)

        Else
            TxProc(Processos.P_ALL_NF)
            Registra_Ap("Todos os setores com lógica de entrada normal fechado")
        End If
    End Sub

    Private Sub LigaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LigaToolStripMenuItem.Click
        If (log_Ok <> &HFF) And ((log_Ok And 2) = 0) Then
            MsgBox("Este usuário não tem permissão para configurar a central!", MsgBoxStyle.Critical)

        Else
            ' D161_Eventos turns the selected position into a sector number, and the row index is
            ' that number minus 1. With Setor_selecionado = -1 nothing is logged, but index 0 of
            ' Demo_D161_desligado is still written.
            TxProc(Processos.P_SETOR_ON)
            If Setor_selecionado >= 0 Then
                Registra_Ap(Data_Setores.Rows(D161_Eventos(Setor_selecionado + 1) - 1)("Nome") + " ligado")
            End If
            Demo_D161_desligado(Setor_selecionado + 1) = 0
        End If
    End Sub

    Private Sub DesligaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesligaToolStripMenuItem.Click
        If (log_Ok <> &HFF) And ((log_Ok And 2) = 0) Then
            MsgBox("Este usuário não tem permissão para configurar a central!", MsgBoxStyle.Critical)

        Else
            ' Mirrors the Liga handler, with the demo flag set to 1 instead of 0.
            TxProc(Processos.P_SETOR_OFF)
            If Setor_selecionado >= 0 Then
                Registra_Ap(Data_Setores.Rows(D161_Eventos(Setor_selecionado + 1) - 1)("Nome") + " desligado")
            End If
            Demo_D161_desligado(Setor_selecionado + 1) = 1
        End If
    End Sub

    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        If (log_Ok <> &HFF) And ((log_Ok And 2) = 0) Then
            MsgBox("Este usuário não tem permissão para configurar a central!", MsgBoxStyle.Critical)

        Else
            ' The P_Dis_Time request is queued before Form4 opens modally.
            TxProc(Processos.P_Dis_Time)
            Form4.ShowDialog()
        End If
    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        ' Closing before showing brings the window up again from its default instance rather than
        ' leaving an earlier one open.
        Form5.Close()
        Form5.Show()
    End Sub

#End Region


#Region "Rotinas de diagnóstico"

    ''' <summary>
    ''' Builds the reverse map from position to sector number, clearing 0 to 800 first so a removed
    ''' sector leaves no stale entry. For example, Setor 12 with D161 4 and Entrada "1" gives
    ''' D161_Eventos(7) = 12.
    ''' </summary>
    Public Sub Load_D161_Eventos()

        Dim cont As Integer

        For cont = 0 To 800
            D161_Eventos(cont) = 0
        Next

        For Each r As DataRow In Data_CFG_Setores.Rows
            If r("D161") <> "0" Then
                cont = CInt(r("D161")) * 2

                If r("Entrada") = "1" Then cont -= 1

                D161_Eventos(cont) = r("Setor")

            End If
        Next
    End Sub

    'Confirmação de reset de relés. Após confirmação, o processo é desabilitado. Caso ocorra algum outro processo antes, ele é interrompido.

    Private Sub To_RESET_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles To_RESET.Tick
        ' Retries the stored process on each tick and stops the timer once TxProc reports 1.
        If TxProc(Processo_Repete) = 1 Then
            To_RESET.Enabled = False
        End If
    End Sub
#End Region

#Region "Configurações do aplicativo"

    Private Sub ToolStripButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton16.Click

        Form6.ShowDialog()

    End Sub

    'Usuários e senhas
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        LoginForm1.Show()
    End Sub

    Private Sub ToolStripButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton17.Click
        ' Only full access (&HFF) may register users; no single bit is enough.
        If (log_Ok <> &HFF) Then
            MsgBox("Este usuário não tem permissão para cadastrar usuários!", MsgBoxStyle.Critical)

        Else
            Form7.ShowDialog()
        End If
    End Sub

#End Region

#Region "Funções genéricas"

    ''' <summary>
    ''' Takes the lowest three bytes of Data from BitConverter, which on a little-endian machine
    ''' puts the lowest byte at index 0. It stores them in the shared Byte_Upper, Byte_High and
    ''' Byte_Low fields, builds a high-to-low string and keeps its last Tam characters. For example,
    ''' &amp;H012345 with Tam 2 gives characters &amp;H23 and &amp;H45. Tam must be 0 to 3, and
    ''' bytes above the third are dropped.
    ''' </summary>
    Public Function Conv_Bytes(ByVal Data As Long, ByVal Tam As Byte) As String
        Dim buffer() As Byte

        buffer = BitConverter.GetBytes(Data)
        Byte_Upper = buffer(2)
        Byte_High = buffer(1)
        Byte_Low = buffer(0)

        Conv_Bytes = Chr(buffer(2)) & Chr(buffer(1)) & Chr(buffer(0))
        Conv_Bytes = Conv_Bytes.Substring(Conv_Bytes.Length - Tam)

    End Function
#End Region

#Region "Acionamentos"

    ' Dados comparativos para teste

    Private Sub AcionamentoPorDisparoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcionamentoPorDisparoToolStripMenuItem.Click
        If (log_Ok <> &HFF) And ((log_Ok And 4) = 0) Then
            MsgBox("Este usuário não tem permissão para configurar o aplicativo!", MsgBoxStyle.Critical)

        Else
            ' SetOut_Com_Ok and Reg_SetOut_Pos are reset before the read request, so Form8 opens
            ' only if the flag becomes true during the modal Form_Aguarde wait, which is 2000 in
            ' demo mode and 13000 otherwise.
            SetOut_Com_Ok = False
            Reg_SetOut_Pos = 0
            TxProc(Processos.P_RD_SAIDAS)

            If My.Settings.Demo_Mode Then
                Tempo_Form_Aguarde = 2000
            Else
                Tempo_Form_Aguarde = 13000
            End If

            Form_Aguarde.ShowDialog()

            If SetOut_Com_Ok Then
                Form8.ShowDialog()
            Else
                MsgBox("Erro na comunicação com a central, tente novamente!")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the map output editor modally, gated by application-setup permission.
    ''' </summary>
    Private Sub AcionamentosNoMapaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcionamentosNoMapaToolStripMenuItem.Click
        If (log_Ok <> &HFF) And ((log_Ok And 4) = 0) Then
            MsgBox("Este usuário não tem permissão para configurar o aplicativo!", MsgBoxStyle.Critical)

        Else
            Form9.ShowDialog()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Opens siren configuration modally under the same bit-4 check.
    ''' </summary>
    Private Sub ConfiguraSirenesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraSirenesToolStripMenuItem.Click
        If (log_Ok <> &HFF) And ((log_Ok And 4) = 0) Then
            MsgBox("Este usuário não tem permissão para configurar o aplicativo!", MsgBoxStyle.Critical)

        Else
            Form10.ShowDialog()
        End If
    End Sub

    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click
        If (log_Ok <> &HFF) And ((log_Ok And 2) = 0) Then
            MsgBox("Este usuário não tem permissão para configurar a central!", MsgBoxStyle.Critical)

        Else
            ' Sirenes_Ativas is left untouched, so TimerApSetores does not call Liga_Sirene again
            ' for sectors still firing; only a newly firing sector starts the siren again.
            Silencia()
            Desliga_Sirene()
            Registra_Ap("Sirenes silenciadas")
        End If
    End Sub
End Class
