''' <summary>
''' Covers the event log: Form5 lists it, Form6 exports it to a semicolon-separated file, and
''' closing Form1 writes it to Data_Eventos.xml in Pasta. The second test closes the app, replaces
''' the saved log with 50001 rows and starts it again. It then checks the forced export, the backup
''' file and the 10000 rows that remain.
''' </summary>
Public Class EventosTests

    <Fact>
    Public Sub Eventos_lista_o_registro_e_Relatorios_exporta_para_um_arquivo()
        Dim F As Form1 = App()
        NaTela(Sub() F.TodosLigadosToolStripMenuItem.PerformClick())
        NaTela(Sub() F.ToolStripButton15.PerformClick())
        Dim Lista As Form5 = NaTela(Function() Application.OpenForms.OfType(Of Form5).First())
        Espera(500)
        Dim Linha As String = NaTela(Function()
                                         Dim Ultima = Lista.DataGridView1.Rows(Lista.DataGridView1.Rows.Count - 1)
                                         ' The last value is True when the last row is in view,
                                         ' that is, when the list is scrolled to the end.
                                         Return Ultima.Cells("Evento").Value & " " & Ultima.Cells("Operador").Value & " " &
                                                (Lista.DataGridView1.FirstDisplayedScrollingRowIndex + Lista.DataGridView1.DisplayedRowCount(True) >= Lista.DataGridView1.Rows.Count)
                                     End Function)
        Assert.Equal("Todos os setores ligados administrador True", Linha)
        NaTela(Sub() F.TodosDesligadosToolStripMenuItem.PerformClick())
        ' The open list shows the new event without being reopened.
        Assert.Equal("Todos os setores desligados", NaTela(Function() Lista.DataGridView1.Rows(Lista.DataGridView1.Rows.Count - 1).Cells("Evento").Value))
        NaTela(Sub() Lista.Close())

        Dim Arquivo As String = IO.Path.GetTempFileName()
        Quando(Of Form6)(Sub(r)
                             r.Exporta(Arquivo)
                             r.ToolStripButton2.PerformClick()
                         End Sub)
        NaTela(Sub() F.ToolStripButton16.PerformClick())
        Dim Texto As String() = IO.File.ReadAllLines(Arquivo, Text.Encoding.Default)
        Assert.Equal("Data;Hora;Evento;Operador;Grau", Texto(0))
        Assert.EndsWith(";Todos os setores desligados;administrador;CM", Texto.Last())
        ' One header line plus one line per row of Data_Eventos.
        Assert.Equal(NaTela(Function() F.Data_Eventos.Rows.Count) + 1, Texto.Length)
    End Sub

    <Fact>
    Public Sub Fechar_guarda_o_registro_e_um_registro_grande_obriga_a_exportar()
        Dim F As Form1 = App()
        NaTela(Sub() F.TodosLigadosToolStripMenuItem.PerformClick())
        NaTela(Sub() F.FecharToolStripMenuItem.PerformClick())
        Assert.True(Ate(Function() F.IsDisposed))
        Dim Ds As New DataSet
        Ds.ReadXml(IO.Path.Combine(Pasta, "Data_Eventos.xml"), XmlReadMode.ReadSchema)
        Dim Tabela As DataTable = Ds.Tables("Eventos")
        Assert.Equal("Todos os setores ligados", Tabela.Rows(Tabela.Rows.Count - 1)("Evento"))

        ' 50001 events, the first of 01/12/26.
        Tabela.Clear()
        ' The first row is the only one on 01/12/26 and the other 50000 are on 02/12/26, so the
        ' backup name spans 011226 to 021226.
        Tabela.Rows.Add("01/12/26", "08:00:00", "primeiro", "administrador", "CM", #12/1/2026 8:00:00 AM#)
        For i As Integer = 2 To 50001
            Tabela.Rows.Add("02/12/26", "08:00:00", "evento " & i, "administrador", "CM", #12/2/2026 8:00:00 AM#)
        Next
        Ds.WriteXml(IO.Path.Combine(Pasta, "Data_Eventos.xml"), XmlWriteMode.WriteSchema)

        Dim Arquivo As String = IO.Path.GetTempFileName()
        Mensagens.Clear()
        Quando(Of Form6)(Sub(r)
                             r.Exporta(Arquivo)
                             r.ToolStripButton2.PerformClick()
                         End Sub)
        F = App()
        Assert.StartsWith("O banco de dados esta sobrecarregado com 50001 registros", Mensagens(0))
        ' 50003 lines: the header, the 50001 rows written above and one more.
        Assert.Equal(50003, IO.File.ReadAllLines(Arquivo).Length)
        Assert.True(IO.File.Exists(IO.Path.Combine(Pasta, "D162BK_011226_021226.xml")))
        Assert.Equal(10000, NaTela(Function() F.Data_Eventos.Rows.Count))
        ' The last of the written rows is second to last, with one newer row after it.
        Assert.Equal("evento 50001", NaTela(Function() F.Data_Eventos.Rows(F.Data_Eventos.Rows.Count - 2)("Evento")))
        ' Writes the trimmed table back and reads the file again to see that 10000 rows were kept.
        NaTela(Sub() F.Ds.WriteXml(F.Arq_Eventos, XmlWriteMode.WriteSchema))
        Ds = New DataSet
        Ds.ReadXml(IO.Path.Combine(Pasta, "Data_Eventos.xml"), XmlReadMode.ReadSchema)
        Assert.Equal(10000, Ds.Tables("Eventos").Rows.Count)
    End Sub

End Class
