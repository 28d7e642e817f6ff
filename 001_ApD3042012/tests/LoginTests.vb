''' <summary>
''' Drives Form1's login and users windows through the Programa helpers and checks what a level-1
''' user may do. Each test adds an operador row to Data_Users and logs in through LoginForm1 using
''' Quando and the menu item. The answers of the message boxes are read from Mensagens. Both tests
''' end by logging in again as administrador and removing that row, so later tests find the program
''' as App leaves it.
''' </summary>
Public Class LoginTests

    Private Sub Login(ByVal Usuario As String, ByVal Senha As String)
        ' The LoginForm1 action goes through Depois so that a message box opened by OK does not
        ' block the timer tick that runs the action. Espera then gives the program's timers 300 ms
        ' to finish the login.
        Quando(Of LoginForm1)(Sub(l) Depois(Sub() Entra(l, Usuario, Senha)))
        NaTela(Sub() App().ToolStripMenuItem4.PerformClick())
        Espera(300)
    End Sub

    <Fact>
    Public Sub Login_da_as_permissoes_do_usuario_e_recusa_senha_errada()
        Dim F As Form1 = App()
        NaTela(Sub()
                   ' The third column is the user's level, and log_Ok shows this 1 once this user
                   ' is logged in.
                   F.Data_Users.Rows.Add(F.Crypt("operador"), F.Crypt("reset1"), 1)
                   F.ToolStripComboBox1.SelectedIndex = 0
               End Sub)
        Try
            Mensagens.Clear()
            Login("operador", "errada")
            Assert.Contains("Usuário ou senha inválidos!", Mensagens)
            ' A refused password leaves log_Ok at 255, the value left by the administrador login
            ' that App performs.
            Assert.Equal(255, NaTela(Function() F.log_Ok))
            Assert.True(Ate(Function() Not Application.OpenForms.Cast(Of Form).Any(Function(j) j.GetType().Name = "MessageBoxForm")))
            ' After a wrong password the login window stays open, so it is cancelled before the
            ' next login opens another.
            NaTela(Sub() Application.OpenForms.OfType(Of LoginForm1).First().Cancel.PerformClick())

            Login("operador", "reset1")
            Assert.Equal(1, NaTela(Function() F.log_Ok))
            Assert.Equal("operador", NaTela(Function() F.ToolStripStatusLog.Text))

            Mensagens.Clear()
            Dim Registrados As Integer = Eventos().Count
            ' Depois is used because the refusal is a message box. The unchanged event count shows
            ' the command did nothing.
            Depois(Sub() F.TodosLigadosToolStripMenuItem.PerformClick())
            Assert.True(Ate(Function() Mensagens.Contains("Este usuário não tem permissão para configurar a central!")))
            Assert.Equal(Registrados, Eventos().Count)

            ' The e-mail switch needs the application permission, the reset mode the central's.
            Mensagens.Clear()
            Dim Modo As Integer = NaTela(Function() F.ToolStripComboBox2.SelectedIndex)
            ' (Modo + 1) Mod 3 always picks another of the three reset modes; for example, Modo 2
            ' gives 0. Each change runs through Depois and waits until its refusal box has been
            ' answered and closed.
            For Each Escolha As Action In {Sub() F.ToolStripComboBox1.ComboBox.SelectedIndex = 1, Sub() F.ToolStripComboBox2.ComboBox.SelectedIndex = (Modo + 1) Mod 3}
                Dim Antes As Integer = Mensagens.Count
                Depois(Escolha)
                Assert.True(Ate(Function() Mensagens.Count > Antes AndAlso Not Application.OpenForms.Cast(Of Form).Any(Function(j) j.GetType().Name = "MessageBoxForm")))
            Next
            Assert.Equal({"Este usuário não tem permissão para configurar o aplicativo!", "Este usuário não tem permissão para configurar a central!"}, Mensagens)
            ' Both refusals put the selections back: the e-mail switch returns to 0, the reset
            ' mode returns to Modo, and the saved e-mail setting stays off.
            Assert.Equal({0, Modo}, NaTela(Function() {F.ToolStripComboBox1.SelectedIndex, F.ToolStripComboBox2.SelectedIndex}))
            Assert.False(NaTela(Function() Global.Ap_D304_2012.My.MySettings.Default.Email))

            ' A reset is still allowed at level 1 and is logged as an event.
            NaTela(Sub() F.ToolStripButton12.PerformClick())
            Assert.Equal("Reset do aplicativo", Ultimo_Evento())
        Finally
            ' This runs even when an assertion fails, so the administrador level and the user list
            ' are restored. The added row is the last one.
            Login("administrador", "123456")
            NaTela(Sub() F.Data_Users.Rows.RemoveAt(F.Data_Users.Rows.Count - 1))
        End Try
        Assert.Equal(255, NaTela(Function() F.log_Ok))
    End Sub

    <Fact>
    Public Sub Usuarios_mostra_as_permissoes_e_salva_a_ultima_edicao()
        Dim F As Form1 = App()
        NaTela(Sub() F.Data_Users.Rows.Add(F.Crypt("operador"), F.Crypt("reset1"), 1))
        Dim Marcados As String = Nothing
        ' ToolStripButton17 opens Form7. Once Form7 is visible, the action reads columns 2 and 3
        ' of each row, types "nova" into row 1's column 1 through the editing control and saves
        ' with ToolStripButton1.
        Quando(Of Form7)(Sub(u) Depois(Sub()
                                           Dim g As DataGridView = u.DataGridView1
                                           Marcados = String.Join(" ", g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(2).FormattedValue & "," & r.Cells(3).FormattedValue))
                                           g.CurrentCell = g.Rows(1).Cells(1)
                                           g.BeginEdit(True)
                                           g.EditingControl.Text = "nova"
                                           u.ToolStripButton1.PerformClick()
                                       End Sub), Function(u) u.Visible)
        Depois(Sub() F.ToolStripButton17.PerformClick())
        Try
            Assert.True(Ate(Function() Marcados IsNot Nothing AndAlso Not Application.OpenForms.OfType(Of Form7).Any(Function(u) u.Visible)))
            ' Row 0 (administrador) ticks only column 2, and row 1 (operador) ticks only column 3.
            Assert.Equal("True,False False,True", Marcados)
            ' Saving writes the users file with the new text in its Crypt form, and the new text
            ' then logs operador in at level 1.
            Assert.Contains(NaTela(Function() F.Crypt("nova")), IO.File.ReadAllText(NaTela(Function() F.Arq_Users)))
            Login("operador", "nova")
            Assert.Equal(1, NaTela(Function() F.log_Ok))
            Login("administrador", "123456")

            ' A user without a name is refused, and closing the window keeps the users as they were.
            Mensagens.Clear()
            Quando(Of Form7)(Sub(u) Depois(Sub()
                                               ' Depois lets the refusal box open without blocking,
                                               ' and Close then shuts the window without saving.
                                               u.DataGridView1.Rows(1).Cells(0).Value = ""
                                               u.ToolStripButton1.PerformClick()
                                               u.Close()
                                           End Sub), Function(u) u.Visible)
            Depois(Sub() F.ToolStripButton17.PerformClick())
            Assert.True(Ate(Function() Mensagens.Count > 0 AndAlso Not Application.OpenForms.OfType(Of Form7).Any(Function(u) u.Visible)))
            Assert.Equal({"É necessário conter um nome valido para o usuário !"}, Mensagens)
            ' Crypt of each stored N gives back the plain names, so both rows are unchanged.
            Assert.Equal({"administrador", "operador"}, NaTela(Function() F.Data_Users.Rows.Cast(Of DataRow).Select(Function(r) F.Crypt(CStr(r("N")))).ToArray()))
            Dim Lista As String = Nothing
            ' No dialog opens here, so the action runs directly in the timer tick.
            Quando(Of Form7)(Sub(u)
                                 Lista = String.Join(" ", u.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value))
                                 u.Close()
                             End Sub, Function(u) u.Visible)
            Depois(Sub() F.ToolStripButton17.PerformClick())
            Assert.True(Ate(Function() Lista IsNot Nothing AndAlso Not Application.OpenForms.OfType(Of Form7).Any(Function(u) u.Visible)))
            Assert.Equal("administrador operador", Lista)
        Finally
            Login("administrador", "123456")
            NaTela(Sub()
                       ' Row 1 is the added operador, and writing the table back removes it from
                       ' the users file as well.
                       F.Data_Users.Rows.RemoveAt(1)
                       F.Data_Users.WriteXml(F.Arq_Users)
                   End Sub)
        End Try
    End Sub

End Class
