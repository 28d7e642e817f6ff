''' <summary>
''' Edits one of Form1's tables in a grid and saves it to its file. Form3, Form9 and Form10 are
''' this screen for Data_CFG_Setores, Data_CFG_Saidas and Data_CFG_Sirenes.
''' </summary>
Public Class Form_Tabela

    Private Tabela As DataTable
    Private Arquivo As String

    Public Sub New(ByVal Tabela As DataTable, ByVal Arquivo As String, ByVal Titulo As String)
        InitializeComponent()
        Me.Tabela = Tabela
        Me.Arquivo = Arquivo
        Me.Text = Titulo
        DataGridView1.DataSource = Tabela
    End Sub

    Public Sub Salva()
        DataGridView1.EndEdit()
        Me.BindingContext(Tabela).EndCurrentEdit()
        Tabela.WriteXml(Arquivo)
        Tabela.AcceptChanges()
        Salvo()
    End Sub

    Protected Overridable Sub Salvo()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Salva()
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Tabela.RejectChanges()
        Me.Close()
    End Sub

End Class

Public Class Form3
    Inherits Form_Tabela

    Public Sub New()
        MyBase.New(Form1.Data_CFG_Setores, Form1.Arq_CFG_Setores, "Setores no mapa")
    End Sub

    Protected Overrides Sub Salvo()
        Form1.Load_D161_Eventos()
    End Sub
End Class

Public Class Form9
    Inherits Form_Tabela

    Public Sub New()
        MyBase.New(Form1.Data_CFG_Saidas, Form1.Arq_CFG_Saidas, "Acionamentos no mapa")
    End Sub
End Class

Public Class Form10
    Inherits Form_Tabela

    Public Sub New()
        MyBase.New(Form1.Data_CFG_Sirenes, Form1.Arq_CFG_Sirenes, "Configura sirenes")
    End Sub
End Class
