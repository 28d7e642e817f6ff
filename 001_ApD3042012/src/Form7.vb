''' <summary>
''' Edits the user list held in Form1.Data_Users. On load, each stored row's name and password are
''' passed through Form1.Crypt and its P permission mask is split into checkbox columns. Saving
''' reverses this: it rebuilds the table from the grid and writes it as XML to Form1.Arq_Users. The
''' first row's permission and delete cells are read-only, and clicking its delete column only shows
''' a warning. If a row is refused, the table is restored from a copy taken before it was cleared.
''' </summary>
Public Class Form7

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Salva returns False when a row is refused, which keeps the form open so the row can be
        ' corrected.
        If Salva() = False Then Exit Sub
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        ' Each time the selection changes, the first selected cell is deselected, so clicks don't
        ' leave a highlight.
        If DataGridView1.SelectedCells.Count > 0 Then DataGridView1.SelectedCells(0).Selected = False
    End Sub

    Private Sub DataGridView1_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged

    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Column 6 is the seventh value added per row, the delete column. Header clicks give
        ' RowIndex -1, which neither branch handles.
        If e.ColumnIndex = 6 Then
            If e.RowIndex = 0 Then
                MsgBox("É necessário que o primeiro operador tenha acesso total para configurar o sistema !", MsgBoxStyle.Critical)
            ElseIf e.RowIndex > 0 Then
                DataGridView1.Rows.Remove(DataGridView1.Rows(e.RowIndex))
            End If
        End If
    End Sub

    Private Sub Form7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Element 0 is full access, and elements 1 to 4 follow mask bits 1, 2, 4 and 8.
        Dim temp(5) As Boolean
        Dim s() As Object
        ' Closed with its window's button, the screen opens again with the users as they are saved.
        DataGridView1.Rows.Clear()
        With Form1
            For Each row As DataRow In Form1.Data_Users.Rows
                ' A P of 255 means full access. ReDim resets every flag to False, so only the
                ' full-access box is checked. For example, P = 5 sets temp(1) and temp(3) and
                ' clears temp(2) and temp(4).
                If row("P") = 255 Then
                    ReDim temp(5)
                    temp(0) = True
                Else
                    temp(0) = False

                    If CBool(row("P") And &H1) Then
                        temp(1) = True
                    Else
                        temp(1) = False
                    End If

                    If CBool(row("P") And &H2) Then
                        temp(2) = True
                    Else
                        temp(2) = False
                    End If

                    If CBool(row("P") And &H4) Then
                        temp(3) = True
                    Else
                        temp(3) = False
                    End If

                    If CBool(row("P") And &H8) Then
                        temp(4) = True
                    Else
                        temp(4) = False
                    End If

                End If
                ' Values follow the grid's column order. Name and password go through the same
                ' Crypt call that Salva applies when storing.
                s = {.Crypt(CStr(row("N"))), .Crypt(CStr(row("S"))), temp(0), temp(1), temp(2), temp(3), temp(4)}
                DataGridView1.Rows.Add(s)
            Next row
        End With
        With DataGridView1
            ' This expects Data_Users to hold at least one row.
            .Rows(0).Cells("P_tot").ReadOnly = True
            .Rows(0).Cells("P_Reset").ReadOnly = True
            .Rows(0).Cells("Cfg_Set").ReadOnly = True
            .Rows(0).Cells("Cfg_Ap").ReadOnly = True
            .Rows(0).Cells("Excluir").ReadOnly = True
        End With
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' A new row has empty cells. Salva treats unchecked boxes as permission 0 and refuses an
        ' empty name or password.
        DataGridView1.Rows.Add()
    End Sub

    Function Salva() As Boolean
        Dim row As DataRow
        Dim per As Integer
        Dim res As Boolean = False
        Dim User As String
        ' The users as they were, kept again when a row is refused.
        Dim Copia As DataTable = Form1.Data_Users.Copy()
        ' Mono raises no CurrentCellDirtyStateChanged: the edit still open is committed here.
        DataGridView1.EndEdit()
        With Form1

            .Data_Users.Rows.Clear()

            For Each DataGridViewRow As DataGridViewRow In DataGridView1.Rows
                row = .Data_Users.NewRow
                per = 0
                res = True
                ' An empty cell compared with True is False, so it adds no permission. For
                ' example, P_Reset and Cfg_Ap checked gives per = 1 Or 4 = 5.
                If DataGridViewRow.Cells("P_Tot").Value = True Then
                    per = 255
                Else
                    If DataGridViewRow.Cells("P_Reset").Value = True Then per = per Or 1
                    If DataGridViewRow.Cells("Cfg_Set").Value = True Then per = per Or 2
                    If DataGridViewRow.Cells("Cfg_Ap").Value = True Then per = per Or 4
                End If
                User = CStr(DataGridViewRow.Cells("Usuário").Value)
                ' A VB string compared with Nothing is also equal when it is empty, so a blank
                ' name is refused too.
                If User = Nothing Then
                    MsgBox("É necessário conter um nome valido para o usuário !", MsgBoxStyle.Critical)
                    res = False
                    ' Jumping to Sai skips WriteXml, so the file keeps its earlier content.
                    GoTo Sai
                End If
                row("N") = .Crypt(User)
                User = CStr(DataGridViewRow.Cells("Senha").Value)
                If User = Nothing Then
                    MsgBox("É necessário conter uma senha valida para o usuário !", MsgBoxStyle.Critical)
                    res = False
                    GoTo Sai
                End If
                row("S") = .Crypt(User)
                row("P") = per
                .Data_Users.Rows.Add(row)
            Next
            .Data_Users.WriteXml(.Arq_Users)
        End With
Sai:
        ' The table was cleared and partly refilled, so it is emptied again before the saved copy
        ' is merged back.
        If res = False Then Form1.Data_Users.Rows.Clear() : Form1.Data_Users.Merge(Copia)
        Return res
    End Function


End Class
