''' <summary>
''' Checks how Form1's demo button and sector menus change Setores_D161 and what each change writes
''' to the event log. Each test calls Setores_No_D161_1 first. The demo sends a sector to 2 and the
''' Desliga items send sectors to 5, while ToolStripButton12 or the Liga items bring them back to 1.
''' </summary>
Public Class DemoTests

    <Fact>
    Public Sub Dispara_e_Reset_registram_o_disparo_e_o_restabelecimento()
        Dim F As Form1 = App()
        Setores_No_D161_1()
        Assert.Equal(1, NaTela(Function() F.Setores_D161(1)))

        NaTela(Sub() F.Tool_Demo1.PerformClick())
        ' The demo may set sector 1 or 2 to 2, so the test reads which one.
        Assert.True(Ate(Function() F.Setores_D161(1) = 2 Or F.Setores_D161(2) = 2))
        Dim Setor As Integer = NaTela(Function() If(F.Setores_D161(1) = 2, 1, 2))
        Dim Nome As String = NaTela(Function() CStr(F.Data_Setores.Rows(Setor - 1)("Nome")))
        Assert.Contains(Nome & " disparado", Eventos())
        ' The logged row for that trigger carries Grau AL.
        Assert.Equal("AL", NaTela(Function() CStr(F.Data_Eventos.Select("Evento = '" & Nome & " disparado'").Last()("Grau"))))

        NaTela(Sub() F.ToolStripButton12.PerformClick())
        Assert.True(Ate(Function() F.Setores_D161(Setor) = 1))
        Assert.Equal(Nome & " restabelecido", Ultimo_Evento())

        ' On a machine of another culture the trigger is logged with its own date.
        NaTela(Sub()
                   Dim Cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
                   Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                   F.Tool_Demo1.PerformClick()
                   Threading.Thread.CurrentThread.CurrentCulture = Cultura
               End Sub)
        Assert.EndsWith(" disparado", Ultimo_Evento())
        ' The last event's Id column must still read back as today's date under the restored
        ' culture.
        Assert.Equal(Date.Today, NaTela(Function() CDate(F.Data_Eventos.Rows(F.Data_Eventos.Rows.Count - 1)("Id")).Date))
        NaTela(Sub() F.ToolStripButton12.PerformClick())
    End Sub

    <Fact>
    Public Sub Desliga_e_Liga_pelo_menu_do_setor_nomeiam_o_setor_clicado()
        Dim F As Form1 = App()
        Setores_No_D161_1()
        ' Hovering Lb2 selects index 1, which the menu commands then name as Setor 2 Escritório.
        Evento(Rotulo("Lb2"), "OnMouseHover")
        Assert.Equal(1, NaTela(Function() F.Setor_selecionado))

        NaTela(Sub() F.DesligaToolStripMenuItem.PerformClick())
        Assert.Equal("Setor 2 Escritório desligado", Ultimo_Evento())
        Assert.True(Ate(Function() F.Setores_D161(2) = 5))
        ' Only the hovered sector changes; sector 1 stays at 1.
        Assert.Equal(1, NaTela(Function() F.Setores_D161(1)))

        NaTela(Sub() F.LigaToolStripMenuItem.PerformClick())
        Assert.Equal("Setor 2 Escritório ligado", Ultimo_Evento())
        Assert.True(Ate(Function() F.Setores_D161(2) = 1))
    End Sub

    <Fact>
    Public Sub Todos_desligados_e_todos_ligados_passam_pela_central()
        Dim F As Form1 = App()
        Setores_No_D161_1()
        NaTela(Sub() F.TodosDesligadosToolStripMenuItem.PerformClick())
        ' The wait also needs Processo_PC at 0 along with both sectors at 5.
        Assert.True(Ate(Function() F.Processo_PC = 0 And F.Setores_D161(1) = 5 And F.Setores_D161(2) = 5))
        NaTela(Sub() F.TodosLigadosToolStripMenuItem.PerformClick())
        Assert.True(Ate(Function() F.Setores_D161(1) = 1 And F.Setores_D161(2) = 1))
    End Sub

End Class
