''' <summary>
''' Runs write-then-read round trips on three central screens: Form4 for schedule programs, Form2
''' for the D161 network and its maximum, and Form8 for actions by trigger. Each test registers a
''' Quando handler for the form, clicks the Form1 button that opens it, and saves its edits. It then
''' opens the form again to read the values back. Values collected inside handlers are checked only
''' after Ate has seen them set.
''' </summary>
Public Class CentralTests

    <Fact>
    Public Sub Progr_le_grava_e_rele_os_programas_de_horario()
        Dim F As Form1 = App()
        Mensagens.Clear()
        Quando(Of Form4)(Sub(p) Depois(Sub()
                                           ' 25:70 fails validation, and the 'Entrada incorreta!'
                                           ' message it gives is asserted after the save.
                                           p.ini1.Text = "25:70"
                                           Evento(p.ini1, "OnValidating", New ComponentModel.CancelEventArgs())
                                           p.ini1.Text = "08:00"
                                           p.fim1.Text = "18:00"
                                           p.seg1.Checked = True
                                           ' Together with the tick on row 1 below, this leaves
                                           ' the first three rows disabled, read back as Setor
                                           ' 1,2,3.
                                           p.Data_Progr1.Rows(0)("Desabilita") = True
                                           p.Data_Progr1.Rows(2)("Desabilita") = True
                                           ' The last tick, still held by the grid when Configurar is pressed.
                                           Clica(p.DataGridView1, 1, 1)
                                           p.ToolStripButton2.PerformClick()
                                       End Sub), Function(p) p.DataGridView1.DataSource IsNot Nothing)
        Depois(Sub() F.ToolStripButton14.PerformClick())
        Assert.True(Ate(Function() Mensagens.Contains("Configuração de setores Ok!"), 15000))
        Assert.Contains("Entrada incorreta!", Mensagens)
        NaTela(Sub() Application.OpenForms.OfType(Of Form4).First().ToolStripButton1.PerformClick())

        Dim Lido As String = Nothing
        Quando(Of Form4)(Sub(p)
                             ' Gives the start and end text, the seg1 and dom1 check states and
                             ' the Setor of each disabled row, e.g. 08:00 18:00 TrueFalse 1,2,3.
                             Lido = p.ini1.Text & " " & p.fim1.Text & " " & p.seg1.Checked & p.dom1.Checked & " " &
                                    String.Join(",", p.Data_Progr1.Rows.Cast(Of DataRow).Where(Function(r) r("Desabilita")).Select(Function(r) r("Setor")))
                             p.ToolStripButton1.PerformClick()
                         End Sub, Function(p) p.DataGridView1.DataSource IsNot Nothing)
        ' Opening Form4 a second time reads back what the central now holds.
        Depois(Sub() F.ToolStripButton14.PerformClick())
        Assert.True(Ate(Function() Lido IsNot Nothing, 15000))
        Assert.Equal("08:00 18:00 TrueFalse 1,2,3", Lido)

        ' A time the central holds erased (FF, not BCD) reads as 00:00.
        NaTela(Sub() CType(GetType(Form1).GetField("Demo_D161_Horario", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F), String())(0) = "FF:FF")
        Lido = Nothing
        Quando(Of Form4)(Sub(p)
                             Lido = p.ini1.Text & " " & p.fim1.Text
                             p.ToolStripButton1.PerformClick()
                         End Sub, Function(p) p.DataGridView1.DataSource IsNot Nothing)
        Depois(Sub() F.ToolStripButton14.PerformClick())
        Assert.True(Ate(Function() Lido IsNot Nothing, 15000))
        ' Only the start time falls back; the end time still reads 18:00.
        Assert.Equal("00:00 18:00", Lido)
    End Sub

    <Fact>
    Public Sub Rede_D161_mostra_os_D161_vivos_enderessa_e_muda_o_maximo()
        Dim F As Form1 = App()
        Setores_No_D161_1()
        Mensagens.Clear()
        ' D161 1 is in the network (its question answered No), D161 2 is not.
        Resposta = DialogResult.No
        ' Answers are used in order: abc fails the numeric check, 401 fails the 1 to 400 range, 1
        ' meets the in-network question, and 2 is added. This matches the four messages asserted
        ' below.
        Entradas.Enqueue("abc")
        Entradas.Enqueue("401")
        Entradas.Enqueue("1")
        Entradas.Enqueue("2")
        Dim Vivo As Color, Morto As Color
        Quando(Of Form2)(Sub(r)
                             Vivo = r.DataGridView1.Rows(0).Cells(0).Style.BackColor
                             Morto = r.DataGridView1.Rows(0).Cells(5).Style.BackColor
                             Depois(Sub() r.ToolStripButton2.PerformClick())
                         End Sub, Function(r) r.DataGridView1.Rows(0).Cells(5).Style.BackColor = Color.LightGray)
        Depois(Sub() F.ToolStripButton11.PerformClick())
        Assert.True(Ate(Function() Mensagens.Any(Function(m) m.StartsWith("O endereço 2")), 15000))
        ' Resposta goes back to OK once the wait is over, so later dialogs are not answered No.
        Resposta = DialogResult.OK
        Assert.Equal({"O endereço deve ser um valor numérico!", "O endereço deve ser um valor entre 1 e 400!", "O endereço escolhido está na rede, deseja continuar a operação ?",
                      "O endereço 2 foi adicionado com sucesso, retire o jumper da placa para que entre na rede!"}, Mensagens)
        ' The live D161 cell may be Yellow or Cyan; the absent one is LightGray.
        Assert.Contains(Vivo, {Color.Yellow, Color.Cyan})
        Assert.Equal(Color.LightGray, Morto)

        ' 20 is the answer read by ToolStripButton3; its text must then end in ' 20' and the last
        ' event must log the change.
        Entradas.Enqueue("20")
        Dim Form2 As Form2 = NaTela(Function() Application.OpenForms.OfType(Of Form2).First())
        Depois(Sub() Form2.ToolStripButton3.PerformClick())
        Assert.True(Ate(Function() Form2.ToolStripButton3.Text.EndsWith(" 20") And Ultimo_Evento() = "Quantidade máxima de D161 alterada para 20", 5000))
        NaTela(Sub() Form2.ToolStripButton1.PerformClick())

        ' As after a restart: Rede D161 reads the maximum back from the central.
        NaTela(Sub() F.Max_D161 = 0)
        Depois(Sub() F.ToolStripButton11.PerformClick())
        Assert.True(Ate(Function() Application.OpenForms.OfType(Of Form2).Any(Function(r) r.ToolStripButton3.Text.EndsWith(" 20")), 5000))
        NaTela(Sub() Application.OpenForms.OfType(Of Form2).First().ToolStripButton1.PerformClick())
    End Sub

    <Fact>
    Public Sub Acionamentos_por_disparos_gravados_voltam_da_central()
        Dim F As Form1 = App()
        Mensagens.Clear()
        Quando(Of Form8)(Sub(t) Depois(Sub()
                                           t.DataGridView1.CurrentCell = t.DataGridView1.Rows(2).Cells(1)
                                           t.DataGridView1.BeginEdit(True)
                                           ' abc is rejected on the first EndEdit with the 0 to
                                           ' 65535 message, and the 7 typed into the still open
                                           ' editor is committed by the second.
                                           t.DataGridView1.EditingControl.Text = "abc"
                                           t.DataGridView1.EndEdit()
                                           t.DataGridView1.EditingControl.Text = "7"
                                           t.DataGridView1.EndEdit()
                                           t.DataGridView1.Rows(2).Cells(4).Value = 300
                                           t.ToolStripButton1.PerformClick()
                                       End Sub), Function(t) t.DataGridView1.Rows.Count = 500)
        Depois(Sub() F.AcionamentoPorDisparoToolStripMenuItem.PerformClick())
        Assert.True(Ate(Function() Mensagens.Contains("Configuração de acionamentos Ok!"), 15000))
        Assert.Contains("O valor deve ser um número entre 0 e 65535!", Mensagens)
        NaTela(Sub() Application.OpenForms.OfType(Of Form8).First().ToolStripButton2.PerformClick())
        Espera(500)

        Dim Linha As String = Nothing
        Quando(Of Form8)(Sub(t)
                             Linha = String.Join(" ", t.DataGridView1.Rows(2).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))
                             t.ToolStripButton2.PerformClick()
                         End Sub, Function(t) t.DataGridView1.Rows.Count = 500)
        Depois(Sub() F.AcionamentoPorDisparoToolStripMenuItem.PerformClick())
        Assert.True(Ate(Function() Linha IsNot Nothing, 15000))
        ' Row 2's cells in order: 3, the 7 typed in cell 1, zeros in cells 2 and 3, and 300 from
        ' cell 4.
        Assert.Equal("3 7 0 0 300", Linha)
    End Sub

End Class
