''' <summary>
''' Exports the event log to a text file the user chooses, one event a line.
''' </summary>
Public Class Form6

    Private Sub Form6_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGridView1.ReadOnly = True
        DataGridView1.DataSource = Form1.Data_Eventos
        DataGridView1.Columns("Id").Visible = False
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The file is named .csv, but the fields are separated by semicolons, not commas.
        SaveFileDialog1.Filter = "Texto (*.csv)|*.csv"
        SaveFileDialog1.FileName = "Eventos.csv"
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Exporta(SaveFileDialog1.FileName)
            MsgBox("Eventos exportados para " & SaveFileDialog1.FileName, MsgBoxStyle.Information)
            ' The form closes only after a successful export; if the dialog is cancelled, it stays
            ' open.
            Me.Close()
        End If
    End Sub

    Public Sub Exporta(ByVal Arquivo As String)
        ' False overwrites an existing file instead of appending to it, and Encoding.Default
        ' writes in the system's ANSI code page.
        Using Texto As New IO.StreamWriter(Arquivo, False, System.Text.Encoding.Default)
            ' The header names the five fields that each row below writes, in the same order.
            Texto.WriteLine("Data;Hora;Evento;Operador;Grau")
            For Each Evento As DataRow In Form1.Data_Eventos.Rows
                Texto.WriteLine(Evento("Data") & ";" & Evento("Hora") & ";" & Evento("Evento") & ";" & Evento("Operador") & ";" & Evento("Grau"))
            Next
        End Using
        ' The flag in Form1 is cleared only after the Using block has written and closed the file.
        Form1.Reg_BackUp = False
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

End Class
