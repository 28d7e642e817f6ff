''' <summary>
''' The event log, newest events in view; the grid follows Form1.Data_Eventos as events are logged.
''' </summary>
Public Class Form5

    Private Sub Form5_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGridView1.ReadOnly = True
        DataGridView1.DataSource = Form1.Data_Eventos
        ' Data_Eventos must have a column named Id; it stays in the table but is hidden from the
        ' grid.
        DataGridView1.Columns("Id").Visible = False
    End Sub

    Private Sub Form5_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown runs after the form is first displayed, so the grid opens scrolled to the newest
        ' event.
        Mostra_Ultimo()
    End Sub

    ''' <summary>
    ''' The grid is bound straight to Form1.Data_Eventos, so events logged while this form is open
    ''' fire this handler and keep the newest row in view.
    ''' </summary>
    Private Sub DataGridView1_RowsAdded(ByVal sender As Object, ByVal e As DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        Mostra_Ultimo()
    End Sub

    Private Sub Mostra_Ultimo()
        ' The guard skips an empty log; with 10 rows the grid scrolls so that row index 9 is the
        ' first one shown.
        If DataGridView1.Rows.Count > 0 Then DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.Rows.Count - 1
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

End Class
