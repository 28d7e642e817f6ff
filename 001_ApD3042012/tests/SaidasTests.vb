''' <summary>
''' Checks the central's outputs as Form1 mirrors them in Saidas_Rx after commands from its buttons,
''' menus and map. The Programa helpers map sectors and output 1 first, and Saida_1_Ligada reads bit
''' 4 of Saidas_Rx(0). Ate polls every state, since the outputs change only after the program's
''' timers run. Tests that change the siren, the reset mode or Resposta put them back in Finally.
''' </summary>
Public Class SaidasTests

    <Fact>
    Public Sub Sirene_toca_num_disparo_e_silencia_ate_um_novo_disparo()
        Dim F As Form1 = App()
        Setores_No_D161_1()
        Saida_1_No_D161_2(F)
        ' The first siren uses map output 1, so a trigger switches that output on.
        NaTela(Sub() F.Data_CFG_Sirenes.Rows(0)("Saida") = "1")
        Try
            ' A reset first, so the trigger starts from output 1 off.
            NaTela(Sub() F.ToolStripButton12.PerformClick())
            Assert.True(Ate(Function() Not Saida_1_Ligada(F)))

            NaTela(Sub() F.Tool_Demo1.PerformClick())
            Assert.True(Ate(Function() Saida_1_Ligada(F)))

            NaTela(Sub() F.ToolStripButton13.PerformClick())
            Assert.Equal("Sirenes silenciadas", Ultimo_Evento())
            Assert.True(Ate(Function() Not Saida_1_Ligada(F)))
            ' Waiting 1.5 s with the timers running shows the silence holds while no new trigger
            ' comes.
            Espera(1500)
            Assert.False(NaTela(Function() Saida_1_Ligada(F)))

            NaTela(Sub() F.Tool_Demo1.PerformClick())
            Assert.True(Ate(Function() Saida_1_Ligada(F)))
        Finally
            ' Clearing the siren's output and resetting leaves output 1 off for the other tests.
            NaTela(Sub() F.Data_CFG_Sirenes.Rows(0)("Saida") = "")
            NaTela(Sub() F.ToolStripButton12.PerformClick())
        End Try
    End Sub

    <Fact>
    Public Sub Todas_ligadas_e_todas_desligadas_comandam_todas_as_saidas()
        Dim F As Form1 = App()
        NaTela(Sub() F.ToolStripMenuItem5.PerformClick())
        Assert.Equal("Todas as saídas ligadas", Ultimo_Evento())
        ' The first 64 bytes of Saidas_Rx are checked, and 255 means every bit of a byte is set.
        Assert.True(Ate(Function() F.Saidas_Rx.Take(64).All(Function(b) b = 255)))
        NaTela(Sub() F.ToolStripMenuItem6.PerformClick())
        Assert.Equal("Todas as saídas desligadas", Ultimo_Evento())
        Assert.True(Ate(Function() F.Saidas_Rx.Take(64).All(Function(b) b = 0)))
    End Sub

    <Fact>
    Public Sub Modo_de_reset_fica_salvo_e_o_reset_segue_o_modo()
        Dim F As Form1 = App()
        Try
            NaTela(Sub() F.ToolStripComboBox2.SelectedIndex = 1)
            ' Reload rereads the stored settings, so Reset_MD = 1 shows the mode was saved and not
            ' just selected.
            NaTela(Sub() Global.Ap_D304_2012.My.MySettings.Default.Reload())
            Assert.Equal(1, NaTela(Function() Global.Ap_D304_2012.My.MySettings.Default.Reset_MD))
            NaTela(Sub() F.ToolStripButton12.PerformClick())
            ' In mode 1 a reset switches every output on; after the Finally, mode 0 switches them
            ' all off.
            Assert.True(Ate(Function() F.Saidas_Rx.Take(64).All(Function(b) b = 255)))
        Finally
            NaTela(Sub() F.ToolStripComboBox2.SelectedIndex = 0)
        End Try
        NaTela(Sub() F.ToolStripButton12.PerformClick())
        Assert.True(Ate(Function() F.Saidas_Rx.Take(64).All(Function(b) b = 0)))
    End Sub

    <Fact>
    Public Sub Restaura_central_pede_confirmacao_e_limpa_a_central()
        Dim F As Form1 = App()
        Mensagens.Clear()
        ' The confirmation is answered No, and the 500 ms wait leaves time for a cleanup that must
        ' not come.
        Resposta = DialogResult.No
        Depois(Sub() F.LimpaCentralToolStripMenuItem.PerformClick())
        Assert.True(Ate(Function() Mensagens.Count > 0))
        Espera(500)
        Assert.DoesNotContain("Central limpa", Eventos())
        Resposta = DialogResult.Yes
        Try
            Depois(Sub() F.LimpaCentralToolStripMenuItem.PerformClick())
            Assert.True(Ate(Function() Eventos().Contains("Central limpa")))
            ' Cleaning the central ends in an application reset, which is logged after "Central
            ' limpa".
            Assert.True(Ate(Function() Ultimo_Evento() = "Reset do aplicativo"))
        Finally
            ' Resposta answers every later message box, so it goes back to OK.
            Resposta = DialogResult.OK
        End Try
    End Sub

    <Fact>
    Public Sub Clique_na_saida_do_mapa_liga_e_desliga_a_saida()
        Dim F As Form1 = App()
        Saida_1_No_D161_2(F)
        ' A click while the central is busy with another process is not sent.
        Assert.True(Ate(Function() F.Processo_PC = 0))
        Dim Sirene As Label = Rotulo("Sd1")
        Dim Clique As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        ' Each OnMouseDown on the label toggles output 1. The first press switches it on and the
        ' second off, and each is logged with the output's name.
        Evento(Sirene, "OnMouseDown", Clique)
        Assert.Equal("Sirene liga", Ultimo_Evento())
        Assert.True(Ate(Function() Saida_1_Ligada(F)))
        Evento(Sirene, "OnMouseDown", Clique)
        Assert.Equal("Sirene desliga", Ultimo_Evento())
        Assert.True(Ate(Function() Not Saida_1_Ligada(F)))
    End Sub

End Class
