''' <summary>
''' Starts the app from the project files and checks the labels built on the first map: sector and
''' output names keyed by each control's Tag, and the logged-in user. The second test starts without
''' Setores.xml and Data_CFG_Setores.xml and restores them in Finally.
''' </summary>
Public Class InicioTests

    <Fact>
    Public Sub Inicio_monta_o_painel_1_com_setores_e_saidas()
        Dim F As Form1 = App()
        Dim Textos = NaTela(Function()
                                Dim Figura As PictureBox = F.Controls.OfType(Of Panel).First(Function(p) p.Visible).Controls.OfType(Of PictureBox).First()
                                ' Only controls whose Tag is a string are kept; a repeated Tag
                                ' would make ToDictionary throw.
                                Return Figura.Controls.OfType(Of Control).Where(Function(c) TypeOf c.Tag Is String).ToDictionary(Function(c) CStr(c.Tag), Function(c) c.Text)
                            End Function)
        Assert.Equal("Setor 1 Recepção", Textos("Lb1"))
        Assert.Equal("Setor 4 Cozinha", Textos("Lb4"))
        Assert.Equal("Luz de emergência", Textos("Sd2"))
        Assert.True(Textos.ContainsKey("Setor3"))
        Assert.True(Textos.ContainsKey("subitem - Setor3 - 2"))
        Assert.Equal("administrador", NaTela(Function() F.ToolStripStatusLog.Text))
    End Sub

    <Fact>
    Public Sub Inicio_sem_setores_no_projeto_abre_o_mapa_sem_setores()
        Dim Setores As String = IO.Path.Combine(Pasta, "Setores.xml")
        Dim Config As String = IO.Path.Combine(Pasta, "Data_CFG_Setores.xml")
        NaTela(Sub() App().Close())
        IO.File.Move(Setores, Setores & ".bak")
        IO.File.Delete(Config)
        Try
            Dim F As Form1 = App()
            ' Without the project files, the sector table still has 1000 rows.
            Assert.Equal(1000, NaTela(Function() F.Data_CFG_Setores.Rows.Count))
            Assert.Equal("Sirene", NaTela(Function() Rotulo("Sd1").Text))
        Finally
            IO.File.Move(Setores & ".bak", Setores)
            NaTela(Sub() App().Close())
            IO.File.Delete(Config)
        End Try
        ' Once the files are back, the restarted app shows the sector names again.
        Assert.Equal("Setor 1 Recepção", NaTela(Function() Rotulo("Lb1").Text))
    End Sub

End Class
