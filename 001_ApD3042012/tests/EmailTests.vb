Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Class EmailTests

    ''' <summary>An SMTP server on this machine that keeps each message it receives.</summary>
    Private Class Servidor_SMTP
        Public ReadOnly Porta As Integer
        Public ReadOnly Mensagens As New List(Of String)
        ''' <summary>
        ''' Port 0 lets the system pick a free loopback port, which New reads back into Porta once
        ''' the listener has started.
        ''' </summary>
        Private ReadOnly Escuta As New TcpListener(IPAddress.Loopback, 0)

        Public Sub New()
            Escuta.Start()
            Porta = CType(Escuta.LocalEndpoint, IPEndPoint).Port
            ' A background thread, so the accept loop does not keep the test process running.
            Dim Hilo As New Thread(AddressOf Atende) With {.IsBackground = True}
            Hilo.Start()
        End Sub

        Public Sub Para()
            ' Once stopped, the blocked AcceptTcpClient throws and the empty Catch ends Atende, so
            ' later connections are refused.
            Escuta.Stop()
        End Sub

        ''' <summary>
        ''' Serves one client at a time. It greets with 220, answers 250 to every command but DATA
        ''' and QUIT, and keeps the lines after DATA up to a lone dot as one message.
        ''' </summary>
        Private Sub Atende()
            Try
                Do
                    Using Cliente As TcpClient = Escuta.AcceptTcpClient(), Fluxo = Cliente.GetStream(),
                          Leitor As New IO.StreamReader(Fluxo), Escritor As New IO.StreamWriter(Fluxo) With {.AutoFlush = True, .NewLine = vbCrLf}
                        Escritor.WriteLine("220 teste")
                        Do
                            Dim Linha As String = Leitor.ReadLine()
                            ' A closed connection ends the session, and the outer loop waits for
                            ' the next client.
                            If Linha Is Nothing Then Exit Do
                            If Linha.StartsWith("DATA") Then
                                Escritor.WriteLine("354 dados")
                                Dim Texto As New Text.StringBuilder
                                Do
                                    Linha = Leitor.ReadLine()
                                    If Linha = "." Then Exit Do
                                    Texto.AppendLine(Linha)
                                Loop
                                ' Locked because the list is filled here while the test thread
                                ' reads it.
                                SyncLock Mensagens
                                    Mensagens.Add(Texto.ToString())
                                End SyncLock
                                Escritor.WriteLine("250 ok")
                            ElseIf Linha.StartsWith("QUIT") Then
                                Escritor.WriteLine("221 fim")
                                Exit Do
                            Else
                                Escritor.WriteLine("250 ok")
                            End If
                        Loop
                    End Using
                Loop
            Catch ex As Exception
            End Try
        End Sub
    End Class

    <Fact>
    Public Sub Disparo_com_email_ativado_vai_a_cada_destino_e_falha_fica_registrada()
        Dim F As Form1 = App()
        Dim Servidor As New Servidor_SMTP()
        Setores_No_D161_1()
        NaTela(Sub()
                   With F.Data_Email_Origem.Rows(0)
                       ' Points the sender at the local server, with its port as text and an empty
                       ' password.
                       .Item("Email") = "central@teste.local" : .Item("SMTP") = "127.0.0.1" : .Item("PORT") = CStr(Servidor.Porta) : .Item("Senha") = ""
                   End With
                   F.Data_Email_Destino.Rows.Clear()
                   F.Data_Email_Destino.Rows.Add("Ana", "ana@teste.local")
                   F.Data_Email_Destino.Rows.Add("Rui", "rui@teste.local")
                   F.Data_Email_Mensagem.Rows.Clear()
                   F.Data_Email_Mensagem.Rows.Add("Alarme", "Central D162")
                   ' Index 1 turns sending on and index 0 turns it off, as the counts below show.
                   F.ToolStripComboBox1.SelectedIndex = 1
               End Sub)
        Try
            Assert.True(NaTela(Function() F.EmailDeOrigemToolStripMenuItem.Enabled))
            NaTela(Sub() F.ToolStripButton12.PerformClick())
            Espera(500)
            NaTela(Sub() F.Tool_Demo1.PerformClick())
            ' Two destinations give two messages, each containing the logged trigger text.
            Assert.True(Ate(Function() Servidor.Mensagens.Count = 2))
            Dim Disparo As String = NaTela(Function() Eventos().Last(Function(e) e.EndsWith(" disparado")))
            Assert.All(Servidor.Mensagens, Sub(m) Assert.Contains(Disparo, m))
            Assert.Contains("To: rui@teste.local", Servidor.Mensagens(1))
            ' Str_Email is empty after the send.
            Assert.Equal("", NaTela(Function() F.Str_Email))

            NaTela(Sub() F.ToolStripComboBox1.SelectedIndex = 0)
            NaTela(Sub() F.ToolStripButton12.PerformClick())
            Espera(500)
            NaTela(Sub() F.Tool_Demo1.PerformClick())
            Espera(1500)
            ' With sending off, the count stays at 2.
            Assert.Equal(2, Servidor.Mensagens.Count)

            ' With the server stopped, the send fails and the failure is logged as the last event.
            Servidor.Para()
            NaTela(Sub() F.ToolStripComboBox1.SelectedIndex = 1)
            NaTela(Sub() F.ToolStripButton12.PerformClick())
            Espera(500)
            NaTela(Sub() F.Tool_Demo1.PerformClick())
            Assert.True(Ate(Function() Ultimo_Evento().StartsWith("Falha no envio de email")))
            Assert.Equal("", NaTela(Function() F.Str_Email))
        Finally
            ' Turns sending off again even when an assert failed.
            NaTela(Sub() F.ToolStripComboBox1.SelectedIndex = 0)
            NaTela(Sub() F.ToolStripButton12.PerformClick())
        End Try
    End Sub

End Class
