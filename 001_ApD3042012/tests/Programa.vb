Imports System.Threading
Imports System.Reflection

''' <summary>
''' Runs the program on one UI thread, as its own start does, and reaches its forms there: the
''' default instances (My.Forms) belong to that thread.
''' </summary>
Public Module Programa

    Private Contexto As Control
    Public ReadOnly Mensagens As New List(Of String)
    ''' <summary>Exceptions that reached the program's message loop.</summary>
    Public ReadOnly Erros As New List(Of String)
    Private ReadOnly Atendidos As New HashSet(Of Form)
    Private ReadOnly Acoes As New List(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))

    Private Sub Inicia()
        If Contexto IsNot Nothing Then Exit Sub
        Dim Pronto As New ManualResetEvent(False)
        Dim Criado As Control = Nothing
        Dim Hilo As New Thread(Sub()
                                   AddHandler Application.ThreadException, Sub(o, e) Erros.Add(e.Exception.ToString())
                                   Criado = New Control()
                                   Criado.CreateControl()
                                   Dim Vigia As New System.Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
                                   AddHandler Vigia.Tick, AddressOf Vigia_Tick
                                   Pronto.Set()
                                   Application.Run()
                               End Sub)
        Hilo.SetApartmentState(ApartmentState.STA)
        Hilo.IsBackground = True
        Hilo.Start()
        Pronto.WaitOne()
        Contexto = Criado
    End Sub

    ''' <summary>Runs on the UI thread and returns what the function gives.</summary>
    Public Function NaTela(Of T)(ByVal f As Func(Of T)) As T
        Inicia()
        If Not Contexto.InvokeRequired Then Return f()
        ' An exception that ends the program's message loop fails the test instead of hanging it.
        Dim Chamada As IAsyncResult = Contexto.BeginInvoke(f)
        If Not Chamada.AsyncWaitHandle.WaitOne(60000) Then Throw New TimeoutException("Erros: " & String.Join(vbLf, Erros))
        Return CType(Contexto.EndInvoke(Chamada), T)
    End Function

    Public Sub NaTela(ByVal a As Action)
        NaTela(Function()
                   a()
                   Return True
               End Function)
    End Sub

    ''' <summary>
    ''' The next form of type T that opens (a modal one as well) gets the action, once Pronto says so.
    ''' </summary>
    Public Sub Quando(Of T As Form)(ByVal a As Action(Of T), Optional ByVal Pronto As Func(Of T, Boolean) = Nothing)
        SyncLock Acoes
            Acoes.Add(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(
                Function(f) TypeOf f Is T AndAlso (Pronto Is Nothing OrElse Pronto(CType(f, T))), Sub(f) a(CType(f, T))))
        End SyncLock
    End Sub

    ''' <summary>Runs on the UI thread after the current event, so a modal dialog it opens does not block.</summary>
    Public Sub Depois(ByVal a As Action)
        Inicia()
        Contexto.BeginInvoke(New Action(Sub()
                                             Try
                                                 a()
                                             Catch ex As Exception
                                                 Erros.Add(ex.ToString())
                                             End Try
                                         End Sub))
    End Sub

    ''' <summary>Waits up to Ms for the condition, checked on the UI thread.</summary>
    Public Function Ate(ByVal Condicao As Func(Of Boolean), Optional ByVal Ms As Integer = 10000) As Boolean
        Dim Limite As Date = Date.Now.AddMilliseconds(Ms)
        Do
            If NaTela(Condicao) Then Return True
            Thread.Sleep(50)
        Loop While Date.Now < Limite
        Throw New TimeoutException("Mensagens: " & String.Join(" | ", Mensagens) & vbLf & "Erros: " & String.Join(vbLf, Erros) & vbLf & "Janelas: " &
            String.Join(", ", NaTela(Function() Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name & If(f.Visible, "", " oculta") & If(f.Enabled, "", " desabilitada")).ToList())))
    End Function

    ' Message boxes are answered with Resposta and their text kept in Mensagens; input boxes get the
    ' next text of Entradas (Cancel when it is empty).
    Public Resposta As DialogResult = DialogResult.OK
    Public ReadOnly Entradas As New Queue(Of String)

    Private Sub Vigia_Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible Then Continue For
            If Atendidos.Contains(f) Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                ' Answered with a click on its button, as a person answers it.
                Dim Campo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Mensagens.Add(CStr(Campo.GetValue(f)))
                Dim Botoes = f.Controls.OfType(Of Button)()
                Dim Botao As Button = If(Botoes.FirstOrDefault(Function(b) b.Text.Replace("&", "") = Resposta.ToString()), Botoes.First())
                Atendidos.Add(f)
                Contexto.BeginInvoke(New Action(Sub() Botao.PerformClick()))
                Exit Sub
            End If
            If f.GetType() Is GetType(Form) AndAlso f.Controls.OfType(Of TextBox).Any() Then
                If Entradas.Count > 0 Then
                    f.Controls.OfType(Of TextBox).First().Text = Entradas.Dequeue()
                    f.DialogResult = DialogResult.OK
                Else
                    f.DialogResult = DialogResult.Cancel
                End If
                Exit Sub
            End If
            Dim Achou As KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)) = Nothing
            SyncLock Acoes
                Achou = Acoes.FirstOrDefault(Function(p) p.Key(f))
                If Achou.Key IsNot Nothing Then Acoes.Remove(Achou)
            End SyncLock
            If Achou.Key IsNot Nothing Then
                Achou.Value.Invoke(f)
                Exit Sub
            End If
        Next
    End Sub

    Private Iniciado As Boolean
    ''' <summary>The program's folder: the sample map and the files it writes.</summary>
    Public ReadOnly Pasta As String = IO.Path.GetDirectoryName(GetType(Form1).Assembly.Location)

    ''' <summary>The main form, started and logged in as administrador when it is not running.</summary>
    Public Function App() As Form1
        Return NaTela(Function()
                          Dim F As Form1 = Global.Ap_D304_2012.My.MyProject.Forms.Form1
                          ' Mono can leave the main form disabled when dialogs are driven from here
                          ' in quick succession; with no dialog open it is enabled again.
                          If F.Visible AndAlso Not F.Enabled AndAlso Application.OpenForms.Count = 1 Then F.Enabled = True
                          If Not F.Visible Then
                              If Not Iniciado Then
                                  ' The first start of the run begins as a first start of the program.
                                  For Each Arquivo As String In {"Data_CFG_Setores.xml", "Data_CFG_Saidas.xml", "Data_CFG_Sirenes.xml", "Data_CFG_Saidas_Reset.xml", "Dataus.000", "Email_Origem.xml", "Email_Destino.xml", "Email_Mensagem.xml", "Data_Eventos.xml"}
                                      IO.File.Delete(IO.Path.Combine(Pasta, Arquivo))
                                  Next
                                  Iniciado = True
                              End If
                              Quando(Of LoginForm1)(Sub(l) Entra(l, "administrador", "123456"))
                              Dim Antes As Integer = Erros.Count
                              F.Show()
                              If Erros.Count > Antes Then Throw New Exception(String.Join(vbLf, Erros.Skip(Antes)))
                          End If
                          Return F
                      End Function)
    End Function

    Public Sub Entra(ByVal Login As LoginForm1, ByVal Usuario As String, ByVal Senha As String)
        Login.UsernameTextBox.Text = Usuario
        Login.PasswordTextBox.Text = Senha
        Login.OK.PerformClick()
    End Sub

    ''' <summary>Lets the program's timers run for the given time.</summary>
    Public Sub Espera(ByVal Ms As Integer)
        Thread.Sleep(Ms)
        NaTela(Sub() Application.DoEvents())
    End Sub

    ''' <summary>Raises a protected On... event method of a control, as a click or hover does.</summary>
    Public Sub Evento(ByVal c As Control, ByVal Nome As String, Optional ByVal Args As EventArgs = Nothing)
        NaTela(Sub() c.GetType().GetMethod(Nome, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {If(Args Is Nothing, GetType(EventArgs), Args.GetType())}, Nothing).Invoke(c, {If(Args, EventArgs.Empty)}))
    End Sub

    ''' <summary>A click of the mouse on a cell of a grid, as a person ticks a box.</summary>
    Public Sub Clica(ByVal Grade As DataGridView, ByVal Coluna As Integer, ByVal Linha As Integer)
        Dim Celula As Rectangle = NaTela(Function() Grade.GetCellDisplayRectangle(Coluna, Linha, False))
        For Each Nome As String In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            Evento(Grade, Nome, New MouseEventArgs(MouseButtons.Left, 1, Celula.X + Celula.Width \ 2, Celula.Y + Celula.Height \ 2, 0))
        Next
    End Sub

    Public Function Ultimo_Evento() As String
        Return NaTela(Function() CStr(App().Data_Eventos.AsEnumerable().Select(Function(r) r("Evento")).LastOrDefault()))
    End Function

    Public Function Eventos() As List(Of String)
        Return NaTela(Function() App().Data_Eventos.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Evento"))).ToList())
    End Function

    ''' <summary>Sectors 1 and 2 of the sample map on D161 1, inputs 1 and 2 (slots 1 and 2).</summary>
    Public Sub Setores_No_D161_1()
        NaTela(Sub()
                   With App()
                       .Data_CFG_Setores.Rows(0)("D161") = "1" : .Data_CFG_Setores.Rows(0)("Entrada") = "1"
                       .Data_CFG_Setores.Rows(1)("D161") = "1" : .Data_CFG_Setores.Rows(1)("Entrada") = "2"
                       .Load_D161_Eventos()
                       .TodosLigadosToolStripMenuItem.PerformClick()
                   End With
               End Sub)
        Assert.True(Ate(Function() App().Processo_PC = 0 And App().Setores_D161(1) = 1 And App().Setores_D161(2) = 1))
    End Sub

    ' Map output 1 ("Sirene") on D161 2, output 1: the central's output 3, bit 4 of Saidas_Rx(0).
    Public Function Saida_1_Ligada(ByVal F As Form1) As Boolean
        Return (F.Saidas_Rx(0) And 4) <> 0
    End Function

    Public Sub Saida_1_No_D161_2(ByVal F As Form1)
        NaTela(Sub()
                   F.Data_CFG_Saidas.Rows(0)("D161") = "2"
                   F.Data_CFG_Saidas.Rows(0)("Saida") = "1"
               End Sub)
    End Sub

    ''' <summary>A label of the map by its tag ("Lb1" sector 1, "Sd1" output 1).</summary>
    Public Function Rotulo(ByVal Tag As String) As Label
        Return NaTela(Function() App().Controls.OfType(Of Panel).First(Function(p) p.Visible).Controls.OfType(Of PictureBox).First().Controls.OfType(Of Label).First(Function(l) CStr(l.Tag) = Tag))
    End Function

End Module
