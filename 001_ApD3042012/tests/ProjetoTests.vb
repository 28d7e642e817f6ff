''' <summary>
''' Loads project folders into Form1 with Carrega_Pasta and checks the map labels that Rotulo reads
''' from the visible panel. Copia builds each project in a new temporary folder from four files of
''' the program folder, optionally renaming sector 1. A readable project replaces the map and is
''' still there after a restart. A project missing a file is refused with one message, and the shown
''' map and the program's Setores.xml stay as they were.
''' </summary>
Public Class ProjetoTests

    Private Function Copia(ByVal Origem As String, Optional ByVal Troca As String = Nothing) As String
        ' A new GUID names each folder, so tests and runs never share a copy.
        Dim Pasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "d304_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Pasta)
        For Each Arquivo As String In {"Paineis.xml", "Setores.xml", "Saidas.xml", "Painel1.png"}
            IO.File.Copy(IO.Path.Combine(Origem, Arquivo), IO.Path.Combine(Pasta, Arquivo))
        Next
        If Troca IsNot Nothing Then
            Dim Setores As String = IO.Path.Combine(Pasta, "Setores.xml")
            ' Troca replaces the sector 1 name, which the tests then read from label Lb1.
            IO.File.WriteAllText(Setores, IO.File.ReadAllText(Setores).Replace("Setor 1 Recepção", Troca))
        End If
        Return Pasta
    End Function

    <Fact>
    Public Sub Carrega_projeto_troca_o_mapa_e_o_novo_fica_apos_reiniciar()
        Dim F As Form1 = App()
        Dim Original As String = Copia(Pasta)
        ' Sector 4, on a D161, is not drawn in the new project: the map goes on without it.
        Dim Novo As String = Copia(Pasta, "Sala de máquinas")
        Dim Setores As String = IO.File.ReadAllText(IO.Path.Combine(Novo, "Setores.xml"))
        ' "<Painel_N>1" is 11 characters long, so Remove and Insert set sector 4's panel to 0 in
        ' place.
        Dim Cozinha As Integer = Setores.IndexOf("<Painel_N>1", Setores.IndexOf("<Id>4</Id>"))
        IO.File.WriteAllText(IO.Path.Combine(Novo, "Setores.xml"), Setores.Remove(Cozinha, 11).Insert(Cozinha, "<Painel_N>0"))
        ' Row 3 is sector 4; putting it on D161 1 makes the loaded map meet a D161 sector it does
        ' not draw.
        NaTela(Sub() F.Data_CFG_Setores.Rows(3)("D161") = "1")
        Dim Erros_Antes As Integer = Erros.Count
        Try
            NaTela(Sub() F.Carrega_Pasta(Novo))
            Assert.Equal("Sala de máquinas", NaTela(Function() Rotulo("Lb1").Text))
            Assert.Equal(1, NaTela(Function() F.Controls.OfType(Of Panel).Count()))
            ' One second lets the timers run with the new map. No new entry in Erros means nothing
            ' failed in the message loop.
            Espera(1000)
            Assert.Equal(Erros_Antes, Erros.Count)

            NaTela(Sub() F.Close())
            ' Rotulo calls App, which shows the closed form again and logs in, so this reads the
            ' map after a restart.
            Assert.Equal("Sala de máquinas", NaTela(Function() Rotulo("Lb1").Text))
        Finally
            NaTela(Sub() App().Carrega_Pasta(Original))
        End Try
        Assert.Equal("Setor 1 Recepção", NaTela(Function() Rotulo("Lb1").Text))
    End Sub

    <Fact>
    Public Sub Projeto_que_nao_pode_ser_lido_e_recusado_e_o_mapa_fica()
        Dim F As Form1 = App()
        Dim Incompleto As String = Copia(Pasta, "Sala de máquinas")
        IO.File.Delete(IO.Path.Combine(Incompleto, "Saidas.xml"))
        Dim Setores As String = IO.File.ReadAllText(IO.Path.Combine(Pasta, "Setores.xml"))
        Mensagens.Clear()
        ' Depois is used because the refusal is a message box that would otherwise block.
        Depois(Sub() F.Carrega_Pasta(Incompleto))
        Assert.True(Ate(Function() Mensagens.Count = 1))
        Assert.StartsWith("O projeto de " & Incompleto & " não pode ser carregado", Mensagens(0))
        Assert.Equal(Setores, IO.File.ReadAllText(IO.Path.Combine(Pasta, "Setores.xml")))
        Assert.Equal("Setor 1 Recepção", NaTela(Function() Rotulo("Lb1").Text))
    End Sub

End Class
