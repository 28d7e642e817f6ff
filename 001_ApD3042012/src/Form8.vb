''' <summary>
''' Form1.Setores_Saidas rows 1 to 500 with their four values, as read from the central; Configurar
''' writes them back.
''' </summary>
Public Class Form8

    ''' <summary>
    ''' The table is kept across openings of the screen, so the columns are built only once and only
    ''' the rows are refilled.
    ''' </summary>
    Private Tabela As New DataTable("Acionamentos")

    ' Filled each time the screen opens, from the table just read from the central.
    Private Sub Form8_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        If Tabela.Columns.Count = 0 Then
            Tabela.Columns.Add("Saída", GetType(Integer))
            For c As Integer = 1 To 4
                ' UShort columns make the grid refuse anything outside 0 to 65535, which raises
                ' DataError below instead of storing the value.
                Tabela.Columns.Add("Setor " & c, GetType(UShort))
            Next
        End If
        ' Clearing the rows drops any unsent edits, so each opening shows what is in
        ' Form1.Setores_Saidas.
        Tabela.Rows.Clear()
        ' Only rows 1 to 500 of Setores_Saidas are shown and sent.
        For Linha As Integer = 1 To 500
            Tabela.Rows.Add(Linha, Form1.Setores_Saidas(Linha, 0), Form1.Setores_Saidas(Linha, 1), Form1.Setores_Saidas(Linha, 2), Form1.Setores_Saidas(Linha, 3))
        Next
        DataGridView1.DataSource = Tabela
        ' The first column holds the output number and is not sent, so it can't be edited.
        DataGridView1.Columns(0).ReadOnly = True
    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        MsgBox("O valor deve ser um número entre 0 e 65535!", MsgBoxStyle.Critical)
        e.Cancel = True
    End Sub

    ' Packed as Recebido unpacks it: two bytes per value, high byte first.
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim i As Integer = 0
        ' The cell being typed in and the current row are committed first; otherwise the last
        ' value entered would be left out of the buffer.
        DataGridView1.EndEdit()
        Me.BindingContext(Tabela).EndCurrentEdit()
        With Form1
            For Each Linha As DataRow In Tabela.Rows
                For c As Integer = 1 To 4
                    ' For a value of 1000, the high byte is 3 and the low byte is 232; 500 rows of
                    ' 4 values fill 4000 bytes, at indexes 0 to 3999.
                    .Buffer_Setores_Saidas(i) = Linha(c) \ 256
                    .Buffer_Setores_Saidas(i + 1) = Linha(c) Mod 256
                    i += 2
                Next
            Next
            ' The status and position are reset before sending, so an earlier success can't be
            ' read as the result of this write.
            .SetOut_Com_Ok = False
            .Reg_SetOut_Pos = 0
            .TxProc(Form1.Processos.P_WR_SAIDAS)
            If My.Settings.Demo_Mode Then
                .Tempo_Form_Aguarde = 2000
            Else
                .Tempo_Form_Aguarde = 13000
            End If
            ' ShowDialog blocks until Form_Aguarde's timer closes it, so SetOut_Com_Ok is read
            ' only after the wait.
            Form_Aguarde.ShowDialog()
            If .SetOut_Com_Ok Then
                MsgBox("Configuração de acionamentos Ok!", MsgBoxStyle.Information)
            Else
                MsgBox("Erro na comunicação com a central, tente novamente!")
            End If
        End With
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

End Class
