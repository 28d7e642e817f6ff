''' <summary>
''' Edits one of Form1's tables in a grid and saves it to its file. Form3, Form9 and Form10 are
''' this screen for Data_CFG_Setores, Data_CFG_Saidas and Data_CFG_Sirenes. The grid edits a copy:
''' the program's table and its file change only when Salvar finds every row valid.
''' </summary>
Public Class Form_Tabela

    Private Tabela As DataTable
    Private Arquivo As String
    Private Copia As DataTable

    ' Fixa: the program reads the table's rows by their number (sectors, outputs), so none is added or removed.
    Public Sub New(ByVal Tabela As DataTable, ByVal Arquivo As String, ByVal Titulo As String, Optional ByVal Fixa As Boolean = False)
        InitializeComponent()
        Me.Tabela = Tabela
        Me.Arquivo = Arquivo
        Me.Text = Titulo
        DataGridView1.AllowUserToAddRows = Not Fixa
        DataGridView1.AllowUserToDeleteRows = Not Fixa
    End Sub

    ' A fresh copy each time the screen opens: Form3, Form9 and Form10 are reused, and what was cancelled is gone.
    Private Sub Form_Tabela_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        Copia = Tabela.Copy()
        DataGridView1.DataSource = Copia
    End Sub

    ' Rows left wholly empty are dropped; a row the program can't read is refused with a message.
    Public Function Salva() As Boolean
        DataGridView1.EndEdit()
        Me.BindingContext(Copia).EndCurrentEdit()
        Dim Linhas As DataTable = Copia.Clone()
        For Each Linha As DataRow In Copia.Select()
            If Linha.ItemArray.All(Function(v) Trim(v & "") = "") Then Continue For
            Dim Motivo As String = Recusa(Linha)
            If Motivo <> "" Then
                MsgBox(Motivo, MsgBoxStyle.Critical)
                Return False
            End If
            Linhas.ImportRow(Linha)
        Next
        Linhas.WriteXml(Arquivo)
        Tabela.Clear()
        Tabela.Merge(Linhas)
        Tabela.AcceptChanges()
        Salvo()
        Return True
    End Function

    ''' <summary>
    ''' Why the program can't read the row, or "": D161 is a number from 0 to 400 (the addresses of
    ''' Rede D161), Entrada and Saida are numbers or empty, Setores is empty or a comma list of
    ''' sector numbers.
    ''' </summary>
    Protected Overridable Function Recusa(ByVal Linha As DataRow) As String
        Dim Numero = Function(s As String) s <> "" And Not s Like "*[!0-9]*"
        For Each Coluna As DataColumn In Copia.Columns
            Dim Valor As String = Linha(Coluna) & ""
            Select Case Coluna.ColumnName
                Case "D161"
                    If Not Numero(Valor) OrElse Val(Valor) > 400 Then Return "D161 deve ser um número entre 0 e 400!"
                Case "Entrada", "Saida"
                    If Valor <> "" And Not Numero(Valor) Then Return Coluna.ColumnName & " deve ser um número!"
                Case "Setores"
                    If Valor <> "" AndAlso Valor.Split(","c).Any(Function(s) Not Numero(s) OrElse Val(s) < 1 OrElse Val(s) > Form1.Data_CFG_Setores.Rows.Count) Then
                        Return "Setores deve ter números de setores separados por vírgula!"
                    End If
            End Select
        Next
        Return ""
    End Function

    Protected Overridable Sub Salvo()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If Salva() Then Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

End Class

Public Class Form3
    Inherits Form_Tabela

    Public Sub New()
        MyBase.New(Form1.Data_CFG_Setores, Form1.Arq_CFG_Setores, "Setores no mapa", True)
    End Sub

    Protected Overrides Sub Salvo()
        Form1.Load_D161_Eventos()
    End Sub

    ' Only a sector with a label on the panel that TimerApSetores serves can be given a D161.
    Protected Overrides Function Recusa(ByVal Linha As DataRow) As String
        Recusa = MyBase.Recusa(Linha)
        If Recusa = "" AndAlso Linha("D161") <> "0" AndAlso Not Form1.Paineis(1).Picture.Controls.OfType(Of Label).Any(Function(l) CStr(l.Tag) = "Lb" & Linha("Setor")) Then
            Recusa = "O setor " & Linha("Setor") & " não está no mapa!"
        End If
    End Function
End Class

Public Class Form9
    Inherits Form_Tabela

    Public Sub New()
        MyBase.New(Form1.Data_CFG_Saidas, Form1.Arq_CFG_Saidas, "Acionamentos no mapa", True)
    End Sub
End Class

Public Class Form10
    Inherits Form_Tabela

    Public Sub New()
        MyBase.New(Form1.Data_CFG_Sirenes, Form1.Arq_CFG_Sirenes, "Configura sirenes")
    End Sub
End Class
