''' <summary>
''' Tests the configuration screens opened from Form1's menu: sectors on the map (Form3), sirens
''' (Form10), actions on the map (Form9) and outputs that reset sectors (a Form_Tabela from
''' ToolStripMenuItem9). Most tests go through Edita, which edits the grid's DataTable and presses
''' save. They then check Form1's in-memory table, the XML file for it and the effect on map labels
''' or outputs. Tests that change shared settings put them back afterwards, in a Finally block or a
''' second Edita call, so the next test finds the same configuration.
''' </summary>
Public Class ConfiguracaoTests

    ' Opens a configuration screen through its menu item, edits its table and saves it.
    Private Function Edita(Of T As Form_Tabela)(ByVal Item As Func(Of Form1, ToolStripMenuItem), ByVal Edicao As Action(Of DataTable)) As DataTable
        Dim Tabela As DataTable = Nothing
        Quando(Of T)(Sub(f)
                         ' Edits land in the DataTable bound to the grid, and that same reference
                         ' is what Edita returns.
                         Tabela = CType(f.DataGridView1.DataSource, DataTable)
                         Edicao(Tabela)
                         f.ToolStripButton1.PerformClick()
                     End Sub)
        Depois(Sub() Item(App()).PerformClick())
        ' Waits for the handler to have run and for no T to be visible, so the save is over before
        ' the caller reads files.
        Assert.True(Ate(Function() Tabela IsNot Nothing AndAlso Not Application.OpenForms.OfType(Of T).Any(Function(x) x.Visible)))
        Return Tabela
    End Function

    <Fact>
    Public Sub Setores_no_mapa_salva_o_D161_e_o_setor_fica_vivo()
        Dim F As Form1 = App()
        Dim Tabela = Edita(Of Form3)(Function(x) x.SetoresNoMapaToolStripMenuItem, Sub(t)
                                                                                       ' Row 1, sector 2, goes to D161 1 on input 1; row 0
                                                                                       ' is set to D161 0.
                                                                                       t.Rows(1)("D161") = "1" : t.Rows(1)("Entrada") = "1"
                                                                                       t.Rows(0)("D161") = "0"
                                                                                   End Sub)
        Assert.Equal("1", NaTela(Function() F.Data_CFG_Setores.Rows(1)("D161")))
        Assert.Equal(2, NaTela(Function() F.D161_Eventos(1)))
        ' Columns are declared before ReadXml, so the saved file loads into a plain CfgSet table
        ' with these four columns.
        Dim Salvo As New DataTable("CfgSet")
        Salvo.Columns.Add("Setor") : Salvo.Columns.Add("D161") : Salvo.Columns.Add("Entrada") : Salvo.Columns.Add("Nome")
        Salvo.ReadXml(NaTela(Function() F.Arq_CFG_Setores))
        Assert.Equal("1", Salvo.Rows(1)("D161"))
        ' Setores_D161(1) must reach 1 and Comunicacao_D161(1) must rise above zero.
        Assert.True(Ate(Function() F.Setores_D161(1) = 1 And F.Comunicacao_D161(1) > 0))
        Assert.True(Ate(Function() Rotulo("Lb2").BackColor = Color.Blue))
    End Sub

    <Fact>
    Public Sub Setores_no_mapa_recusa_o_que_o_programa_nao_le_e_Cancelar_nao_muda_nada()
        Dim F As Form1 = App()
        ' The file text, the D161 column and the error count are kept so the asserts below can
        ' show that nothing changed.
        Dim Arquivo As String = IO.File.ReadAllText(NaTela(Function() F.Arq_CFG_Setores))
        Dim Vivos As String = NaTela(Function() String.Join(",", F.Data_CFG_Setores.AsEnumerable().Select(Function(r) r("D161"))))
        Dim Erros_Antes As Integer = Erros.Count
        Mensagens.Clear()
        Quando(Of Form3)(Sub(s) Depois(Sub()
                                           Dim t As DataTable = CType(s.DataGridView1.DataSource, DataTable)
                                           ' x fails the 0 to 400 check. The second save fails
                                           ' because row 4, sector 5, is not on the map, and
                                           ' ToolStripButton2 then leaves without saving.
                                           t.Rows(0)("D161") = "x"
                                           s.ToolStripButton1.PerformClick()
                                           t.Rows(0)("D161") = "1"
                                           t.Rows(4)("D161") = "1"
                                           s.ToolStripButton1.PerformClick()
                                           s.ToolStripButton2.PerformClick()
                                       End Sub))
        Depois(Sub() F.SetoresNoMapaToolStripMenuItem.PerformClick())
        ' Two messages and a hidden Form3 mean both saves were refused and the cancel went
        ' through.
        Assert.True(Ate(Function() Mensagens.Count = 2 AndAlso Not Application.OpenForms.OfType(Of Form3).Any(Function(x) x.Visible)))
        Espera(500)
        Assert.Equal({"D161 deve ser um número entre 0 e 400!", "O setor 5 não está no mapa!"}, Mensagens)
        Assert.Equal(Arquivo, IO.File.ReadAllText(NaTela(Function() F.Arq_CFG_Setores)))
        Assert.Equal(Vivos, NaTela(Function() String.Join(",", F.Data_CFG_Setores.AsEnumerable().Select(Function(r) r("D161")))))
        Assert.Equal(Erros_Antes, Erros.Count)
    End Sub

    <Fact>
    Public Sub Sirene_sem_saida_nao_soa_e_linha_vazia_nao_e_salva()
        Dim F As Form1 = App()
        Edita(Of Form10)(Function(x) x.ConfiguraSirenesToolStripMenuItem, Sub(t)
                                                                            t.Rows(0)("Saida") = "0"
                                                                            t.Rows.Add()
                                                                        End Sub)
        Try
            ' The regex counts only opening CfgSir tags; 100 of them shows the empty row added
            ' above was not written.
            Assert.Equal(100, Text.RegularExpressions.Regex.Matches(IO.File.ReadAllText(NaTela(Function() F.Arq_CFG_Sirenes)), "<CfgSir[ >]").Count)
            Setores_No_D161_1()
            ' Map output 1 on D161 2, with every output of the central off.
            Saida_1_No_D161_2(F)
            ' Repeats until the first 64 bytes of Saidas_Rx are all zero, clicking
            ' ToolStripMenuItem6 whenever Processo_PC is 0.
            Assert.True(Ate(Function()
                                If F.Saidas_Rx.Take(64).All(Function(b) b = 0) Then Return True
                                If F.Processo_PC = 0 Then F.ToolStripMenuItem6.PerformClick()
                                Return False
                            End Function))
            Dim Erros_Antes As Integer = Erros.Count
            NaTela(Sub() F.Tool_Demo1.PerformClick())
            Assert.True(Ate(Function() F.Setores_D161(1) = 2 Or F.Setores_D161(2) = 2))
            ' The red phase of the blinking is where a new trigger sounds the sirens.
            Dim Setor As Integer = NaTela(Function() If(F.Setores_D161(1) = 2, 1, 2))
            Assert.True(Ate(Function() Rotulo("Lb" & Setor).BackColor = Color.Red))
            Assert.True(Ate(Function() F.Processo_PC = 0))
            Espera(1000)
            Assert.Equal(Erros_Antes, Erros.Count)
            ' Output 0 on row 0 must neither raise an error nor turn output 1 on.
            Assert.False(NaTela(Function() Saida_1_Ligada(F)))
        Finally
            ' Clears row 0's Saida and clicks ToolStripButton12 even if an assert failed.
            NaTela(Sub() F.Data_CFG_Sirenes.Rows(0)("Saida") = "")
            NaTela(Sub() F.ToolStripButton12.PerformClick())
        End Try
    End Sub

    <Fact>
    Public Sub Acionamentos_no_mapa_e_sirenes_salvam_suas_tabelas()
        Dim F As Form1 = App()
        Edita(Of Form9)(Function(x) x.AcionamentosNoMapaToolStripMenuItem, Sub(t)
                                                                             t.Rows(1)("D161") = "2"
                                                                             t.Rows(1)("Saida") = "1"
                                                                         End Sub)
        Assert.Contains("<D161>2</D161>", IO.File.ReadAllText(NaTela(Function() F.Arq_CFG_Saidas)))
        ' A left mouse-down on Sd2 logs the output switching on and sets the bit with value 4 in
        ' Saidas_Rx(0).
        Evento(Rotulo("Sd2"), "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.Equal("Luz de emergência liga", Ultimo_Evento())
        Assert.True(Ate(Function() (F.Saidas_Rx(0) And 4) <> 0))

        Edita(Of Form10)(Function(x) x.ConfiguraSirenesToolStripMenuItem, Sub(t) t.Rows(0)("Saida") = "2")
        Assert.Contains("<Saida>2</Saida>", IO.File.ReadAllText(NaTela(Function() F.Arq_CFG_Sirenes)))
        Edita(Of Form10)(Function(x) x.ConfiguraSirenesToolStripMenuItem, Sub(t) t.Rows(0)("Saida") = "")
        NaTela(Sub() F.ToolStripMenuItem6.PerformClick())
    End Sub

    <Fact>
    Public Sub Saidas_que_resetam_setores_limpam_os_disparos_ao_desligar_a_saida()
        Dim F As Form1 = App()
        Edita(Of Form_Tabela)(Function(x) x.ToolStripMenuItem9, Sub(t) t.Rows(0)("Setores") = "1,2")
        Assert.Contains("<Setores>1,2</Setores>", IO.File.ReadAllText(NaTela(Function() F.Arq_CFG_Saidas_Reset)))
        Setores_No_D161_1()
        NaTela(Sub()
                   ' Output row 0 is set to D161 2, Saida 1, both sectors hold a trigger and
                   ' Saidas_Rx(0) is 4. This is the state before Sd1 is clicked.
                   F.Data_CFG_Saidas.Rows(0)("D161") = "2" : F.Data_CFG_Saidas.Rows(0)("Saida") = "1"
                   F.Disparos_D161(1) = 1 : F.Disparos_D161(2) = 1
                   F.Saidas_Rx(0) = 4
               End Sub)
        Evento(Rotulo("Sd1"), "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.Contains("Setores (1,2) resetados pela saida Sirene", Eventos())
        ' Switching the output clears Disparos_D161 for both listed sectors, 1 and 2.
        Assert.Equal({0, 0}, NaTela(Function() {F.Disparos_D161(1), F.Disparos_D161(2)}))
        ' Empties the Setores list again for the tests that follow.
        Edita(Of Form_Tabela)(Function(x) x.ToolStripMenuItem9, Sub(t) t.Rows(0)("Setores") = "")
    End Sub

End Class
