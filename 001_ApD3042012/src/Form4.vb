''' <summary>
''' This form edits the five time programs held in Form1 (Dis_Time, Dis_Day, Dis_Set). Edits stay in
''' this form until Configurar writes them back and sends them.
''' </summary>
Public Class Form4

    ''' <summary>
    ''' Closes the form without writing anything to Form1, so edits made in the tables, time fields
    ''' and day boxes are dropped. Form1.Dis_Time, Dis_Day and Dis_Set keep the values they had when
    ''' the form was opened or last sent.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' There is one table per program, each with 256 rows of Setor text and a Desabilita flag,
    ''' bound to the matching grid in Ap_Ini.
    ''' </summary>
    Public Data_Progr1 As New DataTable("Progr1")
    Public Data_Progr2 As New DataTable("Progr2")
    Public Data_Progr3 As New DataTable("Progr3")
    Public Data_Progr4 As New DataTable("Progr4")
    Public Data_Progr5 As New DataTable("Progr5")
    Public Prog As Integer

    ''' <summary>
    ''' Steps run in order: build the five tables, wait on Form_Aguarde, then call Ap_Ini, which
    ''' binds the grids and calls Ap_Prog. Ap_Prog reads Rows(0) to Rows(255) by index, so all 256
    ''' rows must exist before it runs.
    ''' </summary>
    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Columns are added below without any check, so Load can run only once per instance. A
        ' second pass would add "Setor" again and throw.
        Data_Progr1.Clear()
        ' Clear removes rows and leaves columns. On a new instance the tables start empty, so
        ' these calls remove nothing here.
        Data_Progr2.Clear()
        Data_Progr3.Clear()
        Data_Progr4.Clear()
        Data_Progr5.Clear()

        ' Setor holds the sector label as text. Desabilita is Boolean, so a grid bound to this
        ' table shows it as a check box column.
        Data_Progr1.Columns.Add("Setor", GetType(String))
        Data_Progr1.Columns.Add("Desabilita", GetType(Boolean))

        Data_Progr2.Columns.Add("Setor", GetType(String))
        Data_Progr2.Columns.Add("Desabilita", GetType(Boolean))

        Data_Progr3.Columns.Add("Setor", GetType(String))
        Data_Progr3.Columns.Add("Desabilita", GetType(Boolean))

        Data_Progr4.Columns.Add("Setor", GetType(String))
        Data_Progr4.Columns.Add("Desabilita", GetType(Boolean))

        Data_Progr5.Columns.Add("Setor", GetType(String))
        Data_Progr5.Columns.Add("Desabilita", GetType(Boolean))


        ' Rows 0 to 255 hold sectors "1" to "256". Ap_Prog and the send code index rows by bit
        ' position, so this order and count must not change.
        For lin = 1 To 256

            ' Each pass builds one row for each of the five tables. Desabilita starts as False, so
            ' no cell is left DBNull before Ap_Prog fills in the real values.
            Dim Row_Data1 As DataRow
            Row_Data1 = Data_Progr1.NewRow
            Row_Data1.Item("Setor") = CStr(lin)
            Row_Data1.Item("Desabilita") = False

            Dim Row_Data2 As DataRow
            Row_Data2 = Data_Progr2.NewRow
            Row_Data2.Item("Setor") = CStr(lin)
            Row_Data2.Item("Desabilita") = False

            Dim Row_Data3 As DataRow
            Row_Data3 = Data_Progr3.NewRow
            Row_Data3.Item("Setor") = CStr(lin)
            Row_Data3.Item("Desabilita") = False

            Dim Row_Data4 As DataRow
            Row_Data4 = Data_Progr4.NewRow
            Row_Data4.Item("Setor") = CStr(lin)
            Row_Data4.Item("Desabilita") = False

            Dim Row_Data5 As DataRow
            Row_Data5 = Data_Progr5.NewRow
            Row_Data5.Item("Setor") = CStr(lin)
            Row_Data5.Item("Desabilita") = False

            ' All five rows are added in the same pass, so row index lin - 1 is the same sector in
            ' every table. For lin = 1 this is row 0, shown as "1".
            Data_Progr1.Rows.Add(Row_Data1)
            Data_Progr2.Rows.Add(Row_Data2)
            Data_Progr3.Rows.Add(Row_Data3)
            Data_Progr4.Rows.Add(Row_Data4)
            Data_Progr5.Rows.Add(Row_Data5)
        Next

        ' Assigned just before the wait dialog opens. Nothing else in this form reads it.
        Form1.Tempo_Form_Aguarde = 4000
        ' ShowDialog blocks Load until Form_Aguarde closes, so Ap_Ini checks the result only after
        ' that dialog has ended.
        Form_Aguarde.ShowDialog()

        ' Runs only after Form_Aguarde has closed, because ShowDialog returns only then.
        Ap_Ini()
    End Sub

    ''' <summary>
    ''' Checks whether the panel answered, binds the five tables to their grids, selects program 1
    ''' and loads the received values through Ap_Prog.
    ''' </summary>
    Private Sub Ap_Ini()
        ' The settings are used only when Form1.Reg_Dis_Proc equals 10 after the wait dialog.
        ' Otherwise the form closes before any grid is bound.
        If Form1.Reg_Dis_Proc <> 10 Then
            ' Shown when Reg_Dis_Proc holds any value other than 10 after the wait.
            MsgBox("Não houve comunicação com a central D162, tente novamente !")
            Me.Close()
            Me.Dispose()
            ' Return keeps the binding and Ap_Prog from running on a form that has already been
            ' closed and disposed.
            Return
        End If

        ' The tables are already full at this point, so each grid shows all 256 rows at once. A
        ' check box edited in a grid writes back to its DataRow.
        Me.DataGridView1.DataSource = Data_Progr1
        Me.DataGridView2.DataSource = Data_Progr2
        Me.DataGridView3.DataSource = Data_Progr3
        Me.DataGridView4.DataSource = Data_Progr4
        Me.DataGridView5.DataSource = Data_Progr5

        ' Matches tab index 0, since TabControl1_Selected maps tab index i to program i + 1.
        Prog = 1

        ' Replaces the default False flags and the time and day controls with the values Form1
        ' holds.
        Ap_Prog()
    End Sub

    ''' <summary>
    ''' One handler serves all five grids. Its calls on sender are late-bound, so sender must be a
    ''' DataGridView.
    ''' </summary>
    Private Sub DataGridView1_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged, DataGridView2.SelectionChanged, DataGridView3.SelectionChanged, DataGridView4.SelectionChanged, DataGridView5.SelectionChanged
        ' Clearing the selection keeps cells from staying highlighted.
        If sender.SelectedCells.Count > 0 Then
            ' Clearing a cell changes the selection and can raise this event again. Each pass
            ' removes one more cell until the count is 0.
            sender.SelectedCells(0).Selected = False
        End If
    End Sub

    ''' <summary>
    ''' All five buttons run this handler, and it picks the table from Prog, not from the button
    ''' that was clicked. When Prog is 1 the button acts on Data_Progr1 whichever tab holds it.
    ''' </summary>
    Private Sub Nenhum(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click, Button5.Click, Button9.Click, Button7.Click, Button3.Click
        ' Only the table of the selected program changes. The grid bound to it updates through
        ' data binding.
        Select Case Prog
            Case 1
                ' Sets all 256 rows of the table, so no sector stays disabled in this program.
                For Each row As DataRow In Data_Progr1.Rows
                    row.Item("Desabilita") = False
                Next
            Case 2
                For Each row As DataRow In Data_Progr2.Rows
                    row.Item("Desabilita") = False
                Next
            Case 3
                For Each row As DataRow In Data_Progr3.Rows
                    row.Item("Desabilita") = False
                Next
            Case 4
                For Each row As DataRow In Data_Progr4.Rows
                    row.Item("Desabilita") = False
                Next

            ' Prog values outside 1 to 5, such as 0 before Ap_Ini runs, match no case, and nothing
            ' changes.
            Case 5
                For Each row As DataRow In Data_Progr5.Rows
                    row.Item("Desabilita") = False
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Does the reverse of Nenhum: the five buttons share this handler, and every row of the table
    ''' chosen by Prog gets Desabilita True.
    ''' </summary>
    Public Sub Todos(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button4.Click, Button10.Click, Button8.Click, Button6.Click
        Select Case Prog
            Case 1
                ' After this, Configurar packs 255 into each of the 32 bytes of Dis_Set(0, ...).
                For Each row As DataRow In Data_Progr1.Rows
                    row.Item("Desabilita") = True
                Next
            Case 2
                For Each row As DataRow In Data_Progr2.Rows
                    row.Item("Desabilita") = True
                Next
            Case 3
                For Each row As DataRow In Data_Progr3.Rows
                    row.Item("Desabilita") = True
                Next
            Case 4
                For Each row As DataRow In Data_Progr4.Rows
                    row.Item("Desabilita") = True
                Next
            Case 5
                For Each row As DataRow In Data_Progr5.Rows
                    row.Item("Desabilita") = True
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Copies Form1's received settings into this form: the Dis_Set bits go to the five tables, and
    ''' Dis_Time and Dis_Day go to the time fields and day check boxes. Public, so it can be called
    ''' again to reload from Form1, but only after Load has built the rows.
    ''' </summary>
    Public Sub Ap_Prog()
        Dim lin As Integer
        Dim Var As Integer
        Dim cont As Integer
        Dim bit As Integer
        ' bytes(cont) is 2 raised to cont, the mask for bit cont. ToolStripButton2_Click uses the
        ' same table to pack the bits back.
        Dim bytes() As Integer = {1, 2, 4, 8, 16, 32, 64, 128}

        ' bit counts rows 0 to 255 across both loops, so it always equals lin * 8 + cont.
        bit = 0
        ' Each program's 256 sectors are packed into 32 bytes of Form1.Dis_Set(program - 1, byte).
        ' Bit cont of byte lin maps to row lin * 8 + cont, which shows sector lin * 8 + cont + 1.
        ' For example, value 8 (cont 3) in byte 2 marks row 19, shown as sector "20".
        For lin = 0 To 31
            For cont = 0 To 7
                ' In the same pass, each of the five programs reads the same byte and bit
                ' position, one after another.
                Var = Form1.Dis_Set(0, lin)  'vetor desabilitadas
                ' A non-zero result of the And converts to True, so any set bit marks the sector
                ' as disabled.
                If Var And bytes(cont) Then  'Mascarando o bit
                    Data_Progr1.Rows(bit).Item("Desabilita") = True
                Else
                    Data_Progr1.Rows(bit).Item("Desabilita") = False
                End If

                Var = Form1.Dis_Set(1, lin)  'vetor desabilitadas
                If Var And bytes(cont) Then  'Mascarando o bit
                    Data_Progr2.Rows(bit).Item("Desabilita") = True
                Else
                    Data_Progr2.Rows(bit).Item("Desabilita") = False
                End If

                Var = Form1.Dis_Set(2, lin)  'vetor desabilitadas
                If Var And bytes(cont) Then  'Mascarando o bit
                    Data_Progr3.Rows(bit).Item("Desabilita") = True
                Else
                    Data_Progr3.Rows(bit).Item("Desabilita") = False
                End If

                Var = Form1.Dis_Set(3, lin)  'vetor desabilitadas
                If Var And bytes(cont) Then  'Mascarando o bit
                    Data_Progr4.Rows(bit).Item("Desabilita") = True
                Else
                    Data_Progr4.Rows(bit).Item("Desabilita") = False
                End If

                Var = Form1.Dis_Set(4, lin)  'vetor desabilitadas
                If Var And bytes(cont) Then  'Mascarando o bit
                    Data_Progr5.Rows(bit).Item("Desabilita") = True
                Else
                    Data_Progr5.Rows(bit).Item("Desabilita") = False
                End If

                ' After the last pass bit is 256, one past the last row.
                bit += 1
            Next
        Next

        ' Dis_Time holds start and end in pairs. Program p uses index 2 * (p - 1) for start and 2
        ' * (p - 1) + 1 for end, so program 3 uses 4 and 5.
        Me.ini1.Text = Form1.Dis_Time(0)
        ' The stored text goes straight into the masked field. ini1_Validating checks it only when
        ' the field loses focus.
        Me.fim1.Text = Form1.Dis_Time(1)

        ' In Dis_Day the bits are 1 dom, 2 seg, 4 ter, 8 qua, 16 qui, 32 sex and 64 sab. For
        ' example 65 (1 + 64) checks dom1 and sab1 and clears the other five. Each box is set both
        ' ways, so no earlier state is left behind.
        If (Form1.Dis_Day(0) And 1) Then
            Me.dom1.Checked = True
        Else
            Me.dom1.Checked = False
        End If

        If (Form1.Dis_Day(0) And 2) Then
            Me.seg1.Checked = True
        Else
            Me.seg1.Checked = False
        End If

        If (Form1.Dis_Day(0) And 4) Then
            Me.ter1.Checked = True
        Else
            Me.ter1.Checked = False
        End If

        If (Form1.Dis_Day(0) And 8) Then
            Me.qua1.Checked = True
        Else
            Me.qua1.Checked = False
        End If

        If (Form1.Dis_Day(0) And 16) Then
            Me.qui1.Checked = True
        Else
            Me.qui1.Checked = False
        End If

        If (Form1.Dis_Day(0) And 32) Then
            Me.sex1.Checked = True
        Else
            Me.sex1.Checked = False
        End If

        If (Form1.Dis_Day(0) And 64) Then
            Me.sab1.Checked = True
        Else
            Me.sab1.Checked = False
        End If

        '2
        Me.ini2.Text = Form1.Dis_Time(2)
        Me.fim2.Text = Form1.Dis_Time(3)

        ' Program 2 reads Dis_Day(1) with the same bit values as program 1.
        If (Form1.Dis_Day(1) And 1) Then
            Me.dom2.Checked = True
        Else
            Me.dom2.Checked = False
        End If

        If (Form1.Dis_Day(1) And 2) Then
            Me.seg2.Checked = True
        Else
            Me.seg2.Checked = False
        End If

        If (Form1.Dis_Day(1) And 4) Then
            Me.ter2.Checked = True
        Else
            Me.ter2.Checked = False
        End If

        If (Form1.Dis_Day(1) And 8) Then
            Me.qua2.Checked = True
        Else
            Me.qua2.Checked = False
        End If

        If (Form1.Dis_Day(1) And 16) Then
            Me.qui2.Checked = True
        Else
            Me.qui2.Checked = False
        End If

        If (Form1.Dis_Day(1) And 32) Then
            Me.sex2.Checked = True
        Else
            Me.sex2.Checked = False
        End If

        If (Form1.Dis_Day(1) And 64) Then
            Me.sab2.Checked = True
        Else
            Me.sab2.Checked = False
        End If
        '3
        Me.ini3.Text = Form1.Dis_Time(4)
        Me.fim3.Text = Form1.Dis_Time(5)

        ' Program 3 reads Dis_Day(2) with the same bit values.
        If (Form1.Dis_Day(2) And 1) Then
            Me.dom3.Checked = True
        Else
            Me.dom3.Checked = False
        End If

        If (Form1.Dis_Day(2) And 2) Then
            Me.seg3.Checked = True
        Else
            Me.seg3.Checked = False
        End If

        If (Form1.Dis_Day(2) And 4) Then
            Me.ter3.Checked = True
        Else
            Me.ter3.Checked = False
        End If

        If (Form1.Dis_Day(2) And 8) Then
            Me.qua3.Checked = True
        Else
            Me.qua3.Checked = False
        End If

        If (Form1.Dis_Day(2) And 16) Then
            Me.qui3.Checked = True
        Else
            Me.qui3.Checked = False
        End If

        If (Form1.Dis_Day(2) And 32) Then
            Me.sex3.Checked = True
        Else
            Me.sex3.Checked = False
        End If

        If (Form1.Dis_Day(2) And 64) Then
            Me.sab3.Checked = True
        Else
            Me.sab3.Checked = False
        End If
        '4

        Me.ini4.Text = Form1.Dis_Time(6)
        Me.fim4.Text = Form1.Dis_Time(7)

        ' Program 4 reads Dis_Day(3) with the same bit values.
        If (Form1.Dis_Day(3) And 1) Then
            Me.dom4.Checked = True
        Else
            Me.dom4.Checked = False
        End If

        If (Form1.Dis_Day(3) And 2) Then
            Me.seg4.Checked = True
        Else
            Me.seg4.Checked = False
        End If

        If (Form1.Dis_Day(3) And 4) Then
            Me.ter4.Checked = True
        Else
            Me.ter4.Checked = False
        End If

        If (Form1.Dis_Day(3) And 8) Then
            Me.qua4.Checked = True
        Else
            Me.qua4.Checked = False
        End If

        If (Form1.Dis_Day(3) And 16) Then
            Me.qui4.Checked = True
        Else
            Me.qui4.Checked = False
        End If

        If (Form1.Dis_Day(3) And 32) Then
            Me.sex4.Checked = True
        Else
            Me.sex4.Checked = False
        End If

        If (Form1.Dis_Day(3) And 64) Then
            Me.sab4.Checked = True
        Else
            Me.sab4.Checked = False
        End If
        '5
        Me.ini5.Text = Form1.Dis_Time(8)
        Me.fim5.Text = Form1.Dis_Time(9)

        ' Program 5 reads Dis_Day(4) with the same bit values.
        If (Form1.Dis_Day(4) And 1) Then
            Me.dom5.Checked = True
        Else
            Me.dom5.Checked = False
        End If

        If (Form1.Dis_Day(4) And 2) Then
            Me.seg5.Checked = True
        Else
            Me.seg5.Checked = False
        End If

        If (Form1.Dis_Day(4) And 4) Then
            Me.ter5.Checked = True
        Else
            Me.ter5.Checked = False
        End If

        If (Form1.Dis_Day(4) And 8) Then
            Me.qua5.Checked = True
        Else
            Me.qua5.Checked = False
        End If

        If (Form1.Dis_Day(4) And 16) Then
            Me.qui5.Checked = True
        Else
            Me.qui5.Checked = False
        End If

        If (Form1.Dis_Day(4) And 32) Then
            Me.sex5.Checked = True
        Else
            Me.sex5.Checked = False
        End If

        If (Form1.Dis_Day(4) And 64) Then
            Me.sab5.Checked = True
        Else
            Me.sab5.Checked = False
        End If

        ' DataGridView1 starts hidden over the "Aguarde" label and is shown only after the tables
        ' are filled. The other grids are always visible.
        Me.DataGridView1.Visible = True

    End Sub


    Private Sub TabControl1_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
        ' Tab index 2 gives program 3.
        Prog = e.TabPageIndex + 1
    End Sub

    ''' <summary>
    ''' Configurar: writes every control and table back into Form1's arrays, then sends them. All
    ''' five programs are rebuilt on each press, not only the visible one.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dim lin As Integer
        Dim bit As Integer
        Dim cont As Integer
        Dim bytes() As Integer = {1, 2, 4, 8, 16, 32, 64, 128}

        ' A Desabilita check box the user just clicked can still be in edit mode. EndEdit commits
        ' it to the cell, so the last click is counted when the bits are packed.
        For Each Grade As DataGridView In {DataGridView1, DataGridView2, DataGridView3, DataGridView4, DataGridView5}
            Grade.EndEdit()
            ' Pushes the committed value through the binding's currency manager into the DataRow
            ' that the packing loop reads.
            Me.BindingContext(Grade.DataSource).EndCurrentEdit()
        Next

        With Form1
            ' Text is copied as the mask shows it, colon included, for example "08:30".
            .Dis_Time(0) = ini1.Text
            .Dis_Time(1) = fim1.Text
            .Dis_Time(2) = ini2.Text
            .Dis_Time(3) = fim2.Text
            .Dis_Time(4) = ini3.Text
            .Dis_Time(5) = fim3.Text
            .Dis_Time(6) = ini4.Text
            .Dis_Time(7) = fim4.Text
            .Dis_Time(8) = ini5.Text
            .Dis_Time(9) = fim5.Text

            ' Days are rebuilt only from the check boxes, so starting from zero is what clears the
            ' days the user unchecked. Bit 128 is never set here and is ignored when reading.
            .Dis_Day(0) = &H0
            .Dis_Day(1) = &H0
            .Dis_Day(2) = &H0
            .Dis_Day(3) = &H0
            .Dis_Day(4) = &H0

            ' Each checked box sets its own bit. With dom1 and sex1 checked the result is 1 Or 32
            ' = 33, the value Ap_Prog decodes back to those two boxes.
            If dom1.Checked Then
                .Dis_Day(0) = .Dis_Day(0) Or CByte(1)
            End If

            If seg1.Checked Then
                .Dis_Day(0) = .Dis_Day(0) Or CByte(2)
            End If

            If ter1.Checked Then
                .Dis_Day(0) = .Dis_Day(0) Or CByte(4)
            End If

            If qua1.Checked Then
                .Dis_Day(0) = .Dis_Day(0) Or CByte(8)
            End If

            If qui1.Checked Then
                .Dis_Day(0) = .Dis_Day(0) Or CByte(16)
            End If

            If sex1.Checked Then
                .Dis_Day(0) = .Dis_Day(0) Or CByte(32)
            End If

            If sab1.Checked Then
                .Dis_Day(0) = .Dis_Day(0) Or CByte(64)
            End If

            ' Program 2 goes into Dis_Day(1) with the same bit values.
            If dom2.Checked Then
                .Dis_Day(1) = .Dis_Day(1) Or CByte(1)
            End If

            If seg2.Checked Then
                .Dis_Day(1) = .Dis_Day(1) Or CByte(2)
            End If

            If ter2.Checked Then
                .Dis_Day(1) = .Dis_Day(1) Or CByte(4)
            End If

            If qua2.Checked Then
                .Dis_Day(1) = .Dis_Day(1) Or CByte(8)
            End If

            If qui2.Checked Then
                .Dis_Day(1) = .Dis_Day(1) Or CByte(16)
            End If

            If sex2.Checked Then
                .Dis_Day(1) = .Dis_Day(1) Or CByte(32)
            End If

            If sab2.Checked Then
                .Dis_Day(1) = .Dis_Day(1) Or CByte(64)
            End If

            ' Program 3 goes into Dis_Day(2) with the same bit values.
            If dom3.Checked Then
                .Dis_Day(2) = .Dis_Day(2) Or CByte(1)
            End If

            If seg3.Checked Then
                .Dis_Day(2) = .Dis_Day(2) Or CByte(2)
            End If

            If ter3.Checked Then
                .Dis_Day(2) = .Dis_Day(2) Or CByte(4)
            End If

            If qua3.Checked Then
                .Dis_Day(2) = .Dis_Day(2) Or CByte(8)
            End If

            If qui3.Checked Then
                .Dis_Day(2) = .Dis_Day(2) Or CByte(16)
            End If

            If sex3.Checked Then
                .Dis_Day(2) = .Dis_Day(2) Or CByte(32)
            End If

            If sab3.Checked Then
                .Dis_Day(2) = .Dis_Day(2) Or CByte(64)
            End If

            ' Program 4 goes into Dis_Day(3) with the same bit values.
            If dom4.Checked Then
                .Dis_Day(3) = .Dis_Day(3) Or CByte(1)
            End If

            If seg4.Checked Then
                .Dis_Day(3) = .Dis_Day(3) Or CByte(2)
            End If

            If ter4.Checked Then
                .Dis_Day(3) = .Dis_Day(3) Or CByte(4)
            End If

            If qua4.Checked Then
                .Dis_Day(3) = .Dis_Day(3) Or CByte(8)
            End If

            If qui4.Checked Then
                .Dis_Day(3) = .Dis_Day(3) Or CByte(16)
            End If

            If sex4.Checked Then
                .Dis_Day(3) = .Dis_Day(3) Or CByte(32)
            End If

            If sab4.Checked Then
                .Dis_Day(3) = .Dis_Day(3) Or CByte(64)
            End If

            ' Program 5 goes into Dis_Day(4) with the same bit values.
            If dom5.Checked Then
                .Dis_Day(4) = .Dis_Day(4) Or CByte(1)
            End If

            If seg5.Checked Then
                .Dis_Day(4) = .Dis_Day(4) Or CByte(2)
            End If

            If ter5.Checked Then
                .Dis_Day(4) = .Dis_Day(4) Or CByte(4)
            End If

            If qua5.Checked Then
                .Dis_Day(4) = .Dis_Day(4) Or CByte(8)
            End If

            If qui5.Checked Then
                .Dis_Day(4) = .Dis_Day(4) Or CByte(16)
            End If

            If sex5.Checked Then
                .Dis_Day(4) = .Dis_Day(4) Or CByte(32)
            End If

            If sab5.Checked Then
                .Dis_Day(4) = .Dis_Day(4) Or CByte(64)
            End If

            ' Starts again at row 0, so row lin * 8 + cont lands in bit cont of byte lin, the same
            ' mapping Ap_Prog reads.
            bit = 0
            ' Same bit layout as Ap_Prog reads, so for byte values 0 to 255 a read followed by a
            ' send with no edits gives the same bytes back. Sectors 1 and 3 disabled in a program
            ' give 1 + 4 = 5 in its byte 0.
            For lin = 0 To 31
                ' Each byte is zeroed before the += below. Without this, every press of Configurar
                ' would add onto the previous values and carry into other bits.
                .Dis_Set(0, lin) = 0 '"Desborda" o bit
                .Dis_Set(1, lin) = 0 '"Desborda" o bit
                .Dis_Set(2, lin) = 0 '"Desborda" o bit
                .Dis_Set(3, lin) = 0 '"Desborda" o bit
                .Dis_Set(4, lin) = 0 '"Desborda" o bit
                For cont = 0 To 7
                    ' Every row was given a value in Load, so this comparison never meets DBNull.
                    If (Data_Progr1.Rows(bit).Item("Desabilita") = True) Then
                        ' The byte starts at 0 and each bit value is added at most once, so +=
                        ' gives the same result as Or. The largest value is 255, when all eight
                        ' rows of the byte are disabled.
                        .Dis_Set(0, lin) += bytes(cont)
                    End If
                    If (Data_Progr2.Rows(bit).Item("Desabilita") = True) Then
                        .Dis_Set(1, lin) += bytes(cont)
                    End If
                    If (Data_Progr3.Rows(bit).Item("Desabilita") = True) Then
                        .Dis_Set(2, lin) += bytes(cont)
                    End If
                    If (Data_Progr4.Rows(bit).Item("Desabilita") = True) Then
                        .Dis_Set(3, lin) += bytes(cont)
                    End If
                    If (Data_Progr5.Rows(bit).Item("Desabilita") = True) Then
                        .Dis_Set(4, lin) += bytes(cont)
                    End If

                    ' Moves to the next row. After all 32 bytes it has walked rows 0 to 255 of
                    ' each table once.
                    bit += 1
                Next
            Next

            ' Dis_Time, Dis_Day and Dis_Set must all be filled before this call, which sends them
            ' to the panel.
            .TxProc(Form1.Processos.P_Tx_Time)
        End With

    End Sub

    Private Sub ini1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ini1.Validating, fim1.Validating, ini2.Validating, fim2.Validating, ini3.Validating, fim3.Validating, ini4.Validating, fim4.Validating, ini5.Validating, fim5.Validating
        ' The mask can leave blanks or accept values such as "25:70". IsDate rejects those, and
        ' the field is reset to "00:00". e.Cancel is not set, so focus still leaves the field.
        If Not (IsDate(sender.text)) Then
            sender.text = "00:00"
            ' The message appears after the field already shows "00:00", and the user can continue
            ' from there.
            MsgBox("Entrada incorreta!", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub Todos1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Todos1.CheckedChanged
        ' Unchecking clears all seven days and discards any single days picked before. The change
        ' stays in the check boxes until Configurar rebuilds Dis_Day(0).
        If sender.checked = True Then
            dom1.Checked = True
            seg1.checked = True
            ter1.checked = True
            qua1.Checked = True
            qui1.checked = True
            sex1.Checked = True
            sab1.Checked = True
        Else
            dom1.Checked = False
            seg1.checked = False
            ter1.checked = False
            qua1.Checked = False
            qui1.checked = False
            sex1.Checked = False
            sab1.checked = False
        End If

    End Sub

    Private Sub tod2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tod2.CheckedChanged
        If sender.checked = True Then
            dom2.Checked = True
            seg2.checked = True
            ter2.checked = True
            qua2.Checked = True
            qui2.checked = True
            sex2.Checked = True
            sab2.Checked = True
        Else
            dom2.Checked = False
            seg2.checked = False
            ter2.checked = False
            qua2.Checked = False
            qui2.checked = False
            sex2.Checked = False
            sab2.checked = False
        End If
    End Sub

    Private Sub todos3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles todos3.CheckedChanged
        If sender.checked = True Then
            dom3.Checked = True
            seg3.checked = True
            ter3.checked = True
            qua3.Checked = True
            qui3.checked = True
            sex3.Checked = True
            sab3.Checked = True
        Else
            dom3.Checked = False
            seg3.checked = False
            ter3.checked = False
            qua3.Checked = False
            qui3.checked = False
            sex3.Checked = False
            sab3.checked = False
        End If
    End Sub

    Private Sub todos4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles todos4.CheckedChanged
        If sender.checked = True Then
            dom4.Checked = True
            seg4.checked = True
            ter4.checked = True
            qua4.Checked = True
            qui4.checked = True
            sex4.Checked = True
            sab4.Checked = True
        Else
            dom4.Checked = False
            seg4.checked = False
            ter4.checked = False
            qua4.Checked = False
            qui4.checked = False
            sex4.Checked = False
            sab4.checked = False
        End If
    End Sub

    Private Sub todos5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles todos5.CheckedChanged
        If sender.checked = True Then
            dom5.Checked = True
            seg5.checked = True
            ter5.checked = True
            qua5.Checked = True
            qui5.checked = True
            sex5.Checked = True
            sab5.Checked = True
        Else
            dom5.Checked = False
            seg5.checked = False
            ter5.checked = False
            qua5.Checked = False
            qui5.checked = False
            sex5.Checked = False
            sab5.checked = False
        End If

    End Sub
End Class
