''' <summary>
''' Shows D161 addresses 1 to 400 as a 20 by 20 grid and colours each cell from Form1's
''' communication table, where address k is read at index 2k-1. A timer recolours the cells on every
''' tick, so addresses whose entry is above 2 blink between yellow and cyan and the rest stay grey.
''' The load handler requests the network maximum through Form1.TxProc, and the timer shows
''' Form1.Max_D161 on a toolbar button. Two toolbar actions go through the same Form1 state:
''' assigning an address to a board, and writing a new network maximum.
''' </summary>
Public Class Form2
    ''' <summary>
    ''' Current blink colour shared by every active cell; Timer1_Tick swaps it before painting, so
    ''' all active cells change colour together.
    ''' </summary>
    Public Cor As Color = Color.Yellow


    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Dispose()
    End Sub

    Private Sub Form2_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load


        Dim Dt As New DataTable
        Dim R As DataRow
        Dim Coluna, Linha, N_End As Integer

        ' Columns are named C1 to C20 so the fill loop below can address them by building the same
        ' name.
        For Coluna = 1 To 20
            Dt.Columns.Add("C" & Coluna)
        Next

        ' Cells are numbered row by row, so row 2, column 1 holds 21 and the last cell holds 400.
        N_End = 1

        For Linha = 1 To 20
            R = Dt.NewRow
            For Coluna = 1 To 20
                R.Item("C" & Coluna) = CStr(N_End)
                N_End = N_End + 1
            Next
            Dt.Rows.Add(R)
        Next

        DataGridView1.DataSource = Dt
        Form1.TxProc(Form1.Processos.P_MAX_D161_RD)

        For Each Col As DataGridViewColumn In DataGridView1.Columns
            Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Next

    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As System.EventArgs) Handles DataGridView1.SelectionChanged
        ' Clearing the first selected cell each time the selection changes keeps the grid from
        ' showing a selection.
        If DataGridView1.SelectedCells.Count > 0 Then
            DataGridView1.SelectedCells(0).Selected = False
        End If
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Dim Coluna, Linha, N_End As Integer

        If Cor = Color.Yellow Then
            Cor = Color.Cyan
        Else
            Cor = Color.Yellow
        End If

        ' N_End steps by 2, so the cell for address k reads entry 2k-1. For example, row 2, column
        ' 1 (address 21) reads entry 41, the same index the addressing check below uses.
        N_End = 1

        For Linha = 1 To 20
            For Coluna = 1 To 20
                If Form1.Comunicacao_D161(N_End) > 2 Then
                    DataGridView1.Rows(Linha - 1).Cells(Coluna - 1).Style.BackColor = Cor
                Else
                    DataGridView1.Rows(Linha - 1).Cells(Coluna - 1).Style.BackColor = Color.LightGray
                End If
                N_End = N_End + 2
            Next
        Next


        ' Mono repaints the grid only when asked to after a cell's style changes.
        DataGridView1.Invalidate()

        ToolStripButton3.Text = "Número máximo de D161 na rede -  " & Form1.Max_D161

    End Sub

    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
        Dim str As String
        Dim Erro As Integer
        Dim End_D161 As Integer

        Erro = 0

        ' The prompt repeats while Erro is non-zero. An empty entry or Cancel leaves Erro at 0 and
        ' ends the loop.
        Do
            Erro = 0

            str = InputBox("Para endereçar o D161 é necessario que o mesmo esteja com o jumper END fechado na placa, digite numero do endereço e clique em Ok." & vbCrLf & vbCrLf & _
                           "Após endereçar abra o jumper.", "Endereçar D161")

            If str <> "" Then
                If Not IsNumeric(str) Then
                    MsgBox("O endereço deve ser um valor numérico!", MsgBoxStyle.Critical)
                    Erro = 1
                Else
                    End_D161 = CInt(str)
                    If End_D161 < 1 Or End_D161 > 400 Then
                        MsgBox("O endereço deve ser um valor entre 1 e 400!", MsgBoxStyle.Critical)
                        Erro = 1

                    Else
                        ' A non-zero entry means the address already answers on the network, so
                        ' the user must confirm before it is reused.
                        If Form1.Comunicacao_D161(End_D161 * 2 - 1) <> 0 Then
                            If MsgBox("O endereço escolhido está na rede, deseja continuar a operação ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                                Erro = 1
                            End If
                        End If

                        If Erro = 0 Then


                            Form1.D161_Endereco = End_D161
                            ' The flag is cleared before sending so that a success left over from
                            ' an earlier attempt cannot be reported after the wait dialog closes.
                            Form1.D161_Enderecado = False

                            Form1.TxProc(Form1.Processos.P_END_D161)

                            ' The wait time is set before the modal dialog opens. D161_Enderecado
                            ' is read only after the dialog returns.
                            Form1.Tempo_Form_Aguarde = 4000
                            Form_Aguarde.ShowDialog()

                            If Form1.D161_Enderecado Then
                                MsgBox("O endereço " & Form1.D161_Endereco & " foi adicionado com sucesso, retire o jumper da placa para que entre na rede!", MsgBoxStyle.Information)
                            Else
                                MsgBox("O endereço " & Form1.D161_Endereco & " não foi configurado no D161, verifique se o jumper END da placa esta fechado e se a rede RS485 esta integra.", MsgBoxStyle.Critical)
                                Erro = 1
                            End If
                        End If

                    End If
                End If
            End If
        Loop While Erro <> 0

    End Sub

    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click
        Dim str As String
        Dim Erro As Integer
        Dim Valor As Integer

        ' Access is refused only when log_Ok is not &HFF and its bit of value 2 is clear. For
        ' example, 3 passes and 1 is refused.
        If Form1.log_Ok <> &HFF And (Form1.log_Ok And 2) = 0 Then
            MsgBox("Este usuário não tem permissão para configurar a central!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Erro = 0

        str = InputBox("Digite a quantidade máxmima de D161 na rede:", "Máximo D161", "")

        If str <> "" Then
            If Not IsNumeric(str) Then
                MsgBox("A quantidade deve ser um valor numérico!", MsgBoxStyle.Critical)
            Else
                Valor = CInt(str)
                If Valor < 1 Or Valor > 250 Then
                    MsgBox("A quantidade deve ser um valor entre 1 e 250!", MsgBoxStyle.Critical)
                Else
                    ' The new maximum is stored in Form1 before P_MAX_D161_WR is sent. Unlike
                    ' addressing, an invalid entry ends the action without prompting again.
                    Form1.Max_D161 = Valor
                    Form1.TxProc(Form1.Processos.P_MAX_D161_WR)
                End If
            End If
        End If

    End Sub
End Class
