Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public WithEvents SerialEve As Global.Serial.Com.SerialProtocol

#Region "Eventos Do Formulário"
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim strPort As String = ""
        ' The UI thread waits four seconds here, so the splash screen stays up at least that long
        ' before it is closed.
        Thread.Sleep(4000)
        If Not My.Application.SplashScreen Is Nothing Then
            ' Dispose is run through Invoke, so it executes on the thread that owns the splash
            ' form rather than on this one; the reference is then cleared so the form is not
            ' disposed twice.
            Dim del As New My.MyApplication.Disposedelegate(AddressOf My.Application.SplashScreen.Dispose)

            My.Application.SplashScreen.Invoke(del)

            My.Application.SplashScreen = Nothing
            Me.Activate()
        End If

        ' Demo_Mode is set to True just before it is tested, so the demo branch below is the one
        ' taken and the serial-port branch further down is skipped.
        My.Settings.Demo_Mode = True
        If My.Settings.Demo_Mode = True Then
            Tool_Demo1.Visible = True
            SepDemo.Visible = True
            Me.Text &= " *** versão de demonstração ***"
        Else
            Timer_Demo.Enabled = False
        End If

        ' The demo arrays are zeroed over fixed ranges: 101 triggered/off flags, 10 "00:00" times,
        ' and 5 day slots each with 64 settings and 500 programmed outputs of four values.
        For i = 0 To 100
            Demo_D161_disparado(i) = 0
            Demo_D161_desligado(i) = 0
        Next
        For i = 0 To 9
            Demo_D161_Horario(i) = "00:00"
        Next
        For i = 0 To 4
            Demo_D161_Horario_dia(i) = 0
            For x = 0 To 63
                Demo_Dis_Set(i, x) = 0
            Next
        Next
        For i = 0 To 499
            Demo_saidas_prog(i, 0) = 0
            Demo_saidas_prog(i, 1) = 0
            Demo_saidas_prog(i, 2) = 0
            Demo_saidas_prog(i, 3) = 0
        Next

        ' log_Ok is held at 255 while the tables load, and is set back to 0 before the login
        ' dialog.
        log_Ok = 255

        If Not (My.Settings.Demo_Mode) Then

            Serial = New Global.Serial.Com.SerialProtocol
            ' SerialEve points at the same object as Serial, so the form's WithEvents handlers
            ' receive that object's events; this only happens outside demo mode.
            SerialEve = Serial
            Serial.ConectaSerial("Nenhuma")
            ' Serial.Portas is scanned at indexes 0 to 50, and empty entries are skipped. Each
            ' port name becomes a menu item whose Tag holds the name and whose click goes to
            ' ConectaSerial. The item that matches the saved PortaSerial setting is connected and
            ' checked.
            For i = 0 To 50
                strPort = Serial.Portas(i)
                If strPort = "" Then
                Else
                    Dim itemPort As ToolStripMenuItem = PortaSerialToolStripMenuItem.DropDownItems.Add(strPort)
                    AddHandler itemPort.Click, AddressOf ConectaSerial
                    itemPort.Tag = strPort
                    itemPort.Checked = False

                    If My.Settings.PortaSerial = strPort Then
                        Serial.ConectaSerial(strPort)
                        itemPort.Checked = True
                    End If
                End If
            Next
            Me.PortaSerialToolStripMenuItem.DropDownItems(1).PerformClick()
        Else
            ' In demo mode the menu gets a single "Nenhuma" item. strPort is still empty at this
            ' point, so its Tag is empty.
            Dim itemPort As ToolStripMenuItem = PortaSerialToolStripMenuItem.DropDownItems.Add("Nenhuma")
            itemPort.Tag = strPort
            itemPort.Checked = False
            Me.PortaSerialToolStripMenuItem.DropDownItems(0).PerformClick()
        End If
        ' The communication and trigger arrays cover indexes 0 to 800 and are zeroed before any
        ' project or event data is read.
        For i = 0 To 800
            Comunicacao_D161(i) = 0
            Disparos_D161(i) = 0
        Next
        With Data_Painel_Bk
            .Columns.Add("Id", GetType(Integer))
            .Columns.Add("Nome", GetType(String)) 'Nome do Painel
            .Columns.Add("Picture", GetType(String)) 'Endereço da imagem do painel
            .Columns.Add("Retorno", GetType(Integer)) 'Numero do D161
            .Columns.Add("Bt_Retorno_x", GetType(Integer)) 'local do botao de retorno x
            .Columns.Add("Bt_Retorno_y", GetType(Integer))  'local do botao de retorno y
            .Columns.Add("Objeto", GetType(Boolean)) 'Indica que é um objeto da galeria, usado por painel, sirene ou arcondicionada
            .Columns.Add("Tag", GetType(String)) 'Tipo de objeto usado
            .Columns.Add("Tipo", GetType(Integer)) 'Tipo de objeto usado 
            .Columns.Add("x", GetType(Integer))
            .Columns.Add("y", GetType(Integer))
            .Columns.Add("w", GetType(Integer))
            .Columns.Add("h", GetType(Integer))
            .Columns.Add("x1", GetType(Integer))
            .Columns.Add("x2", GetType(Integer))
            .Columns.Add("y1", GetType(Integer))
            .Columns.Add("y2", GetType(Integer))
        End With
        With Data_Setores
            .Columns.Add("Id", GetType(Integer))
            .Columns.Add("Situação", GetType(String))
            .Columns.Add("Nome", GetType(String))
            .Columns.Add("Ligado", GetType(Boolean))
            .Columns.Add("Descricao", GetType(String))
            .Columns.Add("Status", GetType(Integer))
            .Columns.Add("Info", GetType(String))
            .Columns.Add("Painel", GetType(String))         ' Indica o nome da figura clonada
            .Columns.Add("Painel_N", GetType(Integer))      ' Numero da figura clonada
            .Columns.Add("Border", GetType(Integer))
            .Columns.Add("x1", GetType(Integer))
            .Columns.Add("x2", GetType(Integer))
            .Columns.Add("y1", GetType(Integer))
            .Columns.Add("y2", GetType(Integer))
            .Columns.Add("Cor", GetType(String))
            .Columns.Add("Height", GetType(Integer))
            .Columns.Add("Width", GetType(Integer))
            .Columns.Add("Lbx", GetType(Integer))    'Local do box no painel
            .Columns.Add("Lby", GetType(Integer))    'Local do box no painel
            .Columns.Add("subitens", GetType(Integer))
            .Columns.Add("s1_x1", GetType(Integer))
            .Columns.Add("s1_x2", GetType(Integer))
            .Columns.Add("s1_y1", GetType(Integer))
            .Columns.Add("s1_y2", GetType(Integer))
            .Columns.Add("s2_x1", GetType(Integer))
            .Columns.Add("s2_x2", GetType(Integer))
            .Columns.Add("s2_y1", GetType(Integer))
            .Columns.Add("s2_y2", GetType(Integer))
            .Columns.Add("s3_x1", GetType(Integer))
            .Columns.Add("s3_x2", GetType(Integer))
            .Columns.Add("s3_y1", GetType(Integer))
            .Columns.Add("s3_y2", GetType(Integer))
            .Columns.Add("s4_x1", GetType(Integer))
            .Columns.Add("s4_x2", GetType(Integer))
            .Columns.Add("s4_y1", GetType(Integer))
            .Columns.Add("s4_y2", GetType(Integer))
            .Columns.Add("s5_x1", GetType(Integer))
            .Columns.Add("s5_x2", GetType(Integer))
            .Columns.Add("s5_y1", GetType(Integer))
            .Columns.Add("s5_y2", GetType(Integer))
            .Columns.Add("s6_x1", GetType(Integer))
            .Columns.Add("s6_x2", GetType(Integer))
            .Columns.Add("s6_y1", GetType(Integer))
            .Columns.Add("s6_y2", GetType(Integer))
            .Columns.Add("s7_x1", GetType(Integer))
            .Columns.Add("s7_x2", GetType(Integer))
            .Columns.Add("s7_y1", GetType(Integer))
            .Columns.Add("s7_y2", GetType(Integer))
            .Columns.Add("s8_x1", GetType(Integer))
            .Columns.Add("s8_x2", GetType(Integer))
            .Columns.Add("s8_y1", GetType(Integer))
            .Columns.Add("s8_y2", GetType(Integer))
            .Columns.Add("s9_x1", GetType(Integer))
            .Columns.Add("s9_x2", GetType(Integer))
            .Columns.Add("s9_y1", GetType(Integer))
            .Columns.Add("s9_y2", GetType(Integer))
            .Columns.Add("s10_x1", GetType(Integer))
            .Columns.Add("s10_x2", GetType(Integer))
            .Columns.Add("s10_y1", GetType(Integer))
            .Columns.Add("s10_y2", GetType(Integer))
            .Columns.Add("Dispositivo", GetType(Long))
            .Columns.Add("Posicao", GetType(Integer))
        End With
        With Data_Saidas
            .Columns.Add("Id", GetType(Integer))
            .Columns.Add("Nome", GetType(String))
            .Columns.Add("Painel", GetType(Integer))
            .Columns.Add("Height", GetType(Integer))
            .Columns.Add("Width", GetType(Integer))
            .Columns.Add("Lbx", GetType(Integer))    'Local do box no painel
            .Columns.Add("Lby", GetType(Integer))    'Local do box no painel
            .Columns.Add("Dispositivo", GetType(Integer))
            .Columns.Add("Posicao", GetType(Integer))
            .Columns.Add("Visivel", GetType(Boolean))
            ' If the outputs file cannot be read, the error is ignored and Data_Saidas keeps its
            ' columns with no rows.
            Try
                .ReadXml(Arq_Saidas)
            Catch ex As Exception
            End Try

        End With

        ' Both tables are emptied before their files are read, so only the rows from the files are
        ' kept.
        Data_Painel_Bk.Clear()
        Data_Setores.Clear()

        Try
            Data_Painel_Bk.ReadXml(Arq_Painel_Bk)
        Catch ex As Exception
        End Try
        Try
            Data_Setores.ReadXml(Arq_Setores)
        Catch ex As Exception
        End Try


        ' The zone config is read after Data_Setores, because the fallback below copies zone names
        ' from it by position.
        With Data_CFG_Setores
            .Columns.Add("Setor", GetType(String))
            .Columns.Add("Nome", GetType(String))
            .Columns.Add("D161", GetType(String))
            .Columns.Add("Entrada", GetType(String))
            Try
                .ReadXml(Arq_CFG_Setores)
            Catch ex As Exception
                ' If the file is missing or unreadable, 1000 rows numbered "1" to "1000" are built
                ' and then written out, so the next start reads the file instead. Row i takes its
                ' name from Data_Setores row i-1 when that row exists, and "" otherwise. For
                ' example, with 3 zones loaded, rows 1 to 3 get names and rows 4 to 1000 are
                ' blank.
                For i = 1 To 1000
                    Dim NewRow As DataRow = Data_CFG_Setores.NewRow
                    NewRow("Setor") = CStr(i)
                    NewRow("Nome") = If(i <= Data_Setores.Rows.Count, Data_Setores.Rows(i - 1).Item("Nome"), "")
                    NewRow("D161") = "0"
                    NewRow("Entrada") = "0"
                    .Rows.Add(NewRow)
                Next
                .WriteXml(Arq_CFG_Setores)
            End Try
        End With

        With Data_CFG_Saidas
            .Columns.Add("Saida_Mapa", GetType(String))
            .Columns.Add("Nome", GetType(String))
            .Columns.Add("Visivel", GetType(String))
            .Columns.Add("D161", GetType(String))
            .Columns.Add("Saida", GetType(String))
            Try
                .ReadXml(Arq_CFG_Saidas)
            Catch ex As Exception
                ' The fallback output config has 500 rows, with D161 and Saida as "0".
                ' Carrega_Projeto later writes each output's Nome and Visivel into row Id-1.
                For i = 1 To 500
                    Dim NewRow As DataRow = Data_CFG_Saidas.NewRow
                    NewRow("Saida_Mapa") = CStr(i)
                    NewRow("Nome") = ""
                    NewRow("Visivel") = ""
                    NewRow("D161") = "0"
                    NewRow("Saida") = "0"
                    .Rows.Add(NewRow)
                Next
                .WriteXml(Arq_CFG_Saidas)
            End Try
        End With

        With Data_CFG_Sirenes
            .Columns.Add("Sirene", GetType(String))
            .Columns.Add("Saida", GetType(String))
            Try
                .ReadXml(Arq_CFG_Sirenes)
            Catch ex As Exception
                ' The fallback siren config has 100 rows, numbered "1" to "100", with an empty
                ' Saida.
                For i = 1 To 100
                    Dim NewRow As DataRow = Data_CFG_Sirenes.NewRow
                    NewRow("Sirene") = CStr(i)
                    NewRow("Saida") = ""
                    .Rows.Add(NewRow)
                Next
                .WriteXml(Arq_CFG_Sirenes)
            End Try
        End With

        ' The columns are added inside the Try, so they stay in place when ReadXml fails. In that
        ' case one blank row is added and written out.
        With Data_Email_Origem
            Try
                .Columns.Add("Email", GetType(String))
                .Columns.Add("Senha", GetType(String))
                .Columns.Add("SMTP", GetType(String))
                .Columns.Add("PORT", GetType(String))
                .ReadXml(Arq_Email_Origem)
            Catch

                Dim NewRow As DataRow = Data_Email_Origem.NewRow
                NewRow("Email") = ""
                NewRow("Senha") = ""
                NewRow("SMTP") = ""
                NewRow("PORT") = ""
                .Rows.Add(NewRow)
                .WriteXml(Arq_Email_Origem)
            End Try
        End With

        ' If the destination or message files fail to load, these tables stay empty and nothing is
        ' written.
        With Data_Email_Destino
            Try
                .Columns.Add("Nome", GetType(String))
                .Columns.Add("Email", GetType(String))
                .ReadXml(Arq_Email_Destino)
            Catch

            End Try
        End With
        With Data_Email_Mensagem
            Try
                .Columns.Add("Assunto", GetType(String))
                .Columns.Add("Texto", GetType(String))
                .ReadXml(Arq_Email_Mensagem)
            Catch

            End Try
        End With

        ' Ativa_Email only reads My.Settings, so it does not depend on the email tables loaded
        ' above.
        Ativa_Email()

        ' The reset table is built after Data_CFG_Saidas, because its fallback makes one row per
        ' output row with an empty zone list.
        With Data_CFG_Saidas_Reset
            .Columns.Add("Saida_Mapa", GetType(String))
            .Columns.Add("Setores", GetType(String))
            Try
                .ReadXml(Arq_CFG_Saidas_Reset)

            Catch
                For Each objDataRow As DataRow In Data_CFG_Saidas.Rows
                    Dim NewRow As DataRow = Data_CFG_Saidas_Reset.NewRow
                    NewRow("Saida_Mapa") = objDataRow.Item("Saida_Mapa")
                    NewRow("Setores") = ""
                    .Rows.Add(NewRow)
                Next
                .WriteXml(Arq_CFG_Saidas_Reset)

            End Try

        End With
        Load_D161_Eventos()

        'Data_Eventos
        With Data_Eventos
            .Columns.Add("Data", GetType(String))
            .Columns.Add("Hora", GetType(String))
            .Columns.Add("Evento", GetType(String))
            .Columns.Add("Operador", GetType(String))
            .Columns.Add("Grau", GetType(String))
            .Columns.Add("Id", GetType(Date))
        End With
        Try
            ' Ds is read with its schema, and Data_Eventos is replaced by the table named
            ' "Eventos" from the file. On failure, the locally built table is added to Ds and
            ' saved with its schema, so the next read can succeed.
            Ds.ReadXml(Arq_Eventos, XmlReadMode.ReadSchema)
            Data_Eventos = Ds.Tables("Eventos")
        Catch
            Ds.Tables.Add(Data_Eventos)
            Ds.WriteXml(Arq_Eventos, XmlWriteMode.WriteSchema)
        End Try

        '''''''''''''''''''Load Users        
        log_Ok = 0
        ' Columns are added before ReadXml so the file's rows land in typed columns. On failure, a
        ' single user with level 255 is created. Its name and password are stored through Crypt
        ' and written out.
        With Data_Users
            .Columns.Add("N", GetType(String))
            .Columns.Add("S", GetType(String))
            .Columns.Add("P", GetType(Integer))
        End With
        Try
            Data_Users.ReadXml(Arq_Users)
        Catch
            Dim NewRow As DataRow = Data_Users.NewRow
            NewRow("N") = Crypt("administrador")
            NewRow("S") = Crypt("123456")
            NewRow("P") = 255
            Data_Users.Rows.Add(NewRow)
            Data_Users.WriteXml(Arq_Users)

        End Try

        ' Carrega_Projeto relies on the panel, zone, output and output-config tables loaded above.
        ' It also writes the output config back to disk.
        Carrega_Projeto()

        ' The reset mode is applied after the project has loaded.
        Ativa_Reset()

        ' log_Ok was set to 0 before this dialog, so unless the dialog changes it, the permission
        ' check below sees 0.
        LoginForm1.ShowDialog()

        'BACKUP AUTOMÁTICO DO BANCO DE DADOS
        If Data_Eventos.Rows.Count > 50000 Then
            MsgBox("O banco de dados esta sobrecarregado com " & Data_Eventos.Rows.Count & " registros, é necessário que os mesmos sejam exportados pela próxima janela, uma cópia reserva será mantida para futura restauração." & vbCrLf & vbCrLf & "Após esta ação o banco será esvaziado.", MsgBoxStyle.Critical)

            ' A level of 255 passes. Any other level needs bit 4 to run the export.
            If log_Ok <> 255 And (log_Ok And 4) = 0 Then
                MsgBox("Este usuário não tem permissão efetuar essa aplicação, entre com outro login", MsgBoxStyle.Critical)
                End
                Serial.ConectaSerial("Nenhuma")
                Ds.WriteXml(Arq_Eventos, XmlWriteMode.WriteSchema)

                End
            End If
            Dim datainicial As String
            Dim datafinal As String
            ' The backup file name joins the Data text of the first and last event rows with their
            ' slashes removed, so the rows are taken in stored order.
            datainicial = Data_Eventos.Rows(0)("Data")
            datafinal = Data_Eventos.Rows(Data_Eventos.Rows.Count - 1)("Data")
            Dim D162BK As String = My.Application.Info.DirectoryPath & "\D162BK_" & datainicial.Replace("/", "") & "_" & datafinal.Replace("/", "") & ".xml"
            Registra_Ap("Backup armazenado em \D162BK_" & datainicial.Replace("/", "") & "_" & datafinal.Replace("/", "") & ".xml")

            ' The events are saved first, so the copy below matches the current table.
            Ds.WriteXml(Arq_Eventos, XmlWriteMode.WriteSchema)
            ' The copy is repeated until FileCompare finds the backup identical to the events
            ' file.
            Do

                FileCopy(Arq_Eventos, D162BK)
            Loop Until FileCompare(D162BK, Arq_Eventos) = True
            ' Reg_BackUp is set to True before each export dialog. If the dialog leaves it False,
            ' the loop ends. Otherwise the user is asked whether to try again.
            Do 'OBRIGA PARA EXPORTAR O ARQUIVO
                Reg_BackUp = True
                Form6.ShowDialog()
                If Reg_BackUp = False Then Exit Do
            Loop While MsgBox("Aparentemente não foi efetuada a exportação dos dados, deseja tentar novamente ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes

            Dim copy As DataTable = Data_Eventos.Clone()

            ' Only the newest 10000 rows are kept. For example, with 50001 rows, i runs from 40001
            ' to 50000, and rows 0 to 40000 are dropped. Clone copies the schema only, so
            ' ImportRow is what fills the copy.
            For i = Data_Eventos.Rows.Count - 10000 To Data_Eventos.Rows.Count - 1
                copy.ImportRow(Data_Eventos.Rows(i))
            Next
            ' The table is cleared and the kept rows are merged back into the same Data_Eventos
            ' object, which is still the table held in Ds. That is why the WriteXml below saves
            ' the trimmed set.
            Data_Eventos.Clear()
            Data_Eventos.Merge(copy)

            Ds.WriteXml(Arq_Eventos, XmlWriteMode.WriteSchema)
        End If
        ' The zone timer is started only after everything above has loaded.
        TimerApSetores.Enabled = True

    End Sub
#End Region

#Region "Funções Internas"
    ''' <summary>
    ''' Identical paths return True without opening anything. Otherwise both files are opened for
    ''' reading.
    ''' </summary>
    Private Function FileCompare(ByVal file1 As String, ByVal file2 As String) As Boolean
        ' Determine if two files are the same.
        If file1 = file2 Then
            Return True
        End If
        Dim fs1 As New System.IO.FileStream(file1, System.IO.FileMode.Open)
        Dim fs2 As New System.IO.FileStream(file2, System.IO.FileMode.Open)

        ' Check the file sizes. If they are not the same, the files 
        ' are not the same.
        If fs1.Length <> fs2.Length Then
            ' Close the file
            fs1.Close()
            fs2.Close()

            ' Return false to indicate files are different
            Return False
        End If

        ' Read and compare a byte from each file until either a
        ' byte differs or the end of the file is reached.
        Dim file1byte As Integer
        Dim file2byte As Integer
        ' The lengths already match, so both streams reach -1 on the same read. The loop therefore
        ' ends at the first differing byte or at the common end.
        Do
            ' Read one byte from each file.
            file1byte = fs1.ReadByte()
            file2byte = fs2.ReadByte()
        Loop Until (file1byte <> file2byte) Or (file1byte = -1)

        ' Close the files.
        fs1.Close()
        fs2.Close()

        ' Return the success of the comparison. "file1byte" is 
        ' equal to "file2byte" at this point only if the files are 
        ' the same.
        Return ((file1byte - file2byte) = 0)
    End Function
    ''' <summary>
    ''' Each character below 128 is raised by 100 and each above 128 is lowered by 100. Applying it
    ''' twice returns characters below 128 to their original value. For example, 97 becomes 197, and
    ''' 197 becomes 97 again.
    ''' </summary>
    Public Function Crypt(ByVal [Text] As String) As String
        Dim q As Integer
        Dim Text1 As String
        Text1 = ""
        For q = 1 To Text.Length()
            If Asc(Mid([Text], q, 1)) < 128 Then
                Text1 = Asc(Mid([Text], q, 1)) + 100
            ElseIf Asc(Mid([Text], q, 1)) > 128 Then
                Text1 = Asc(Mid([Text], q, 1)) - 100
            End If
            ' The Mid statement replaces the character in the local copy of Text, because the
            ' parameter is ByVal.
            Mid([Text], q, 1) = Chr(Text1)
        Next
        Return [Text]
    End Function
    ''' <summary>
    ''' Reset_MD is copied into Reset_Modo and also used as the combo box index, so the setting must
    ''' be a valid index for that combo box.
    ''' </summary>
    Private Sub Ativa_Reset()
        With My.Settings
            Reset_Modo = .Reset_MD
            ToolStripComboBox2.SelectedIndex = .Reset_MD
        End With

    End Sub
    ''' <summary>
    ''' When email is on, the three email menus are enabled and combo index 1 is selected. When it
    ''' is off, they are disabled and index 0 is selected.
    ''' </summary>
    Private Sub Ativa_Email()
        With My.Settings
            If .Email = True Then
                EmailDeOrigemToolStripMenuItem.Enabled = True
                EmailsDeDestinoToolStripMenuItem.Enabled = True
                CorpoDoEmailToolStripMenuItem.Enabled = True
                ToolStripComboBox1.SelectedIndex = 1
            Else
                EmailDeOrigemToolStripMenuItem.Enabled = False
                EmailsDeDestinoToolStripMenuItem.Enabled = False
                CorpoDoEmailToolStripMenuItem.Enabled = False
                ToolStripComboBox1.SelectedIndex = 0
            End If
        End With
    End Sub
#End Region


End Class
