<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Help1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton3})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Fechar"
        '
        'Panel1
        '
        Me.Panel1.Name = "Panel1"
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 16, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(20, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Índice"
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(20, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Escolha um assunto:"
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(40, 100)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Mapa dos setores"
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(40, 130)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Barra de ferramentas"
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(40, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Configurações"
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'Panel2
        '
        Me.Panel2.Name = "Panel2"
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 16, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(20, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Mapa dos setores"
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(20, 65)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Cada setor aparece no mapa com uma linha e o seu nome."
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(40, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Cores dos setores"
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(40, 130)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Menu do setor"
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LineShape2.BorderWidth = 5
        Me.LineShape2.StartPoint = New System.Drawing.Point(40, 170)
        Me.LineShape2.EndPoint = New System.Drawing.Point(300, 170)
        Me.ShapeContainer1.Shapes.Add(Me.LineShape2)
        Me.Button1.Location = New System.Drawing.Point(20, 200)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 28)
        Me.Button1.Text = "Voltar"
        '
        'Panel3
        '
        Me.Panel3.Name = "Panel3"
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 16, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(20, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Barra de ferramentas"
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(20, 65)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Os botões da barra enviam comandos à central D162."
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(40, 100)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "Reset e Silencia"
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(40, 130)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "Progr."
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(40, 160)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "Eventos e Relatórios"
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(40, 190)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "Rede D161"
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        Me.Label33.ForeColor = System.Drawing.Color.Blue
        Me.Label33.Location = New System.Drawing.Point(40, 220)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "Endereçar D161"
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Location = New System.Drawing.Point(20, 290)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 28)
        Me.Button2.Text = "Voltar"
        '
        'Panel4
        '
        Me.Panel4.Name = "Panel4"
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 16, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(20, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Configurações"
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(20, 65)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "O menu Configurações exige a permissão de configurar."
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(40, 100)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Saídas"
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(40, 250)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Usuários"
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(40, 130)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Email"
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Location = New System.Drawing.Point(20, 170)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(90, 28)
        Me.Button3.Text = "Voltar"
        '
        'Panel5
        '
        Me.Panel5.Name = "Panel5"
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 16, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(20, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Cores dos setores"
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(20, 65)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Azul: normal. Vermelho piscando: disparado."
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(20, 90)
        Me.Label38.Name = "Label38"
        Me.Label38.Text = "Preto: desligado. Amarelo: falha."
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(20, 115)
        Me.Label39.Name = "Label39"
        Me.Label39.Text = "Cinza: sem comunicação."
        Me.Button4.Location = New System.Drawing.Point(20, 160)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(90, 28)
        Me.Button4.Text = "Voltar"
        '
        'Panel6
        '
        Me.Panel6.Name = "Panel6"
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 16, System.Drawing.FontStyle.Bold)
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(20, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Rede D161"
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(20, 65)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Mostra os D161 que respondem na rede."
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(20, 90)
        Me.Label42.Name = "Label42"
        Me.Label42.Text = "Endereça D161 grava o endereço de um D161 com o jumper END fechado."
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(20, 115)
        Me.Label43.Name = "Label43"
        Me.Label43.Text = "Número máximo define a quantidade de D161 na rede."
        Me.Button5.Location = New System.Drawing.Point(20, 160)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(90, 28)
        Me.Button5.Text = "Voltar"
        '
        'Panel7
        '
        Me.Panel7.Name = "Panel7"
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 16, System.Drawing.FontStyle.Bold)
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(20, 20)
        Me.Label44.Name = "Label44"
        Me.Label44.Text = "Usuários"
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(20, 65)
        Me.Label46.Name = "Label46"
        Me.Label46.Text = "O botão Usuários, só com acesso total, cadastra usuários e senhas."
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(20, 90)
        Me.Label47.Name = "Label47"
        Me.Label47.Text = "O primeiro usuário tem acesso total."
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Location = New System.Drawing.Point(20, 115)
        Me.Label48.Name = "Label48"
        Me.Label48.Text = "Excluir remove o usuário."
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(20, 140)
        Me.Label49.Name = "Label49"
        Me.Label49.Text = "Fechar grava a lista."
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(20, 165)
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "Arquivos > Log troca o usuário."
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        Me.Label45.ForeColor = System.Drawing.Color.Blue
        Me.Label45.Location = New System.Drawing.Point(40, 200)
        Me.Label45.Name = "Label45"
        Me.Label45.Text = "Permissões"
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.Location = New System.Drawing.Point(400, 20)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(100, 100)
        Me.Button6.Location = New System.Drawing.Point(20, 240)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(90, 28)
        Me.Button6.Text = "Voltar"
        '
        'Panel8
        '
        Me.Panel8.Name = "Panel8"
        Me.Panel8.BackColor = System.Drawing.Color.White
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 16, System.Drawing.FontStyle.Bold)
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(20, 20)
        Me.Label54.Name = "Label54"
        Me.Label54.Text = "Permissões"
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Location = New System.Drawing.Point(20, 65)
        Me.Label56.Name = "Label56"
        Me.Label56.Text = "Total, Resetar, Configurar setores e Configurar aplicativo."
        Me.PictureBox8.Location = New System.Drawing.Point(400, 20)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(100, 100)
        Me.Button7.Location = New System.Drawing.Point(20, 110)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(90, 28)
        Me.Button7.Text = "Voltar"
        '
        'Panel9
        '
        Me.Panel9.Name = "Panel9"
        Me.Panel9.BackColor = System.Drawing.Color.White
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 16, System.Drawing.FontStyle.Bold)
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(20, 20)
        Me.Label50.Name = "Label50"
        Me.Label50.Text = "Saídas"
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(20, 65)
        Me.Label52.Name = "Label52"
        Me.Label52.Text = "Todas ligadas e Todas desligadas comandam todas as saídas."
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Location = New System.Drawing.Point(20, 90)
        Me.Label55.Name = "Label55"
        Me.Label55.Text = "Clique numa saída do mapa para ligar ou desligar."
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.Location = New System.Drawing.Point(20, 115)
        Me.Label58.Name = "Label58"
        Me.Label58.Text = "Reset desliga, liga ou mantém as saídas."
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Location = New System.Drawing.Point(20, 140)
        Me.Label59.Name = "Label59"
        Me.Label59.Text = "Saídas que resetam setores limpam disparos."
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        Me.Label57.ForeColor = System.Drawing.Color.Blue
        Me.Label57.Location = New System.Drawing.Point(40, 175)
        Me.Label57.Name = "Label57"
        Me.Label57.Text = "Acionamentos no mapa"
        Me.Label57.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        Me.Label60.ForeColor = System.Drawing.Color.Blue
        Me.Label60.Location = New System.Drawing.Point(40, 205)
        Me.Label60.Name = "Label60"
        Me.Label60.Text = "Acionamentos por disparos"
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        Me.Label61.ForeColor = System.Drawing.Color.Blue
        Me.Label61.Location = New System.Drawing.Point(40, 235)
        Me.Label61.Name = "Label61"
        Me.Label61.Text = "Sirenes"
        Me.Label61.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox9.Location = New System.Drawing.Point(400, 20)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(100, 100)
        Me.Button8.Location = New System.Drawing.Point(20, 275)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(90, 28)
        Me.Button8.Text = "Voltar"
        '
        'Panel10
        '
        Me.Panel10.Name = "Panel10"
        Me.Panel10.BackColor = System.Drawing.Color.White
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 16, System.Drawing.FontStyle.Bold)
        Me.Label65.ForeColor = System.Drawing.Color.Black
        Me.Label65.Location = New System.Drawing.Point(20, 20)
        Me.Label65.Name = "Label65"
        Me.Label65.Text = "Acionamentos no mapa"
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label67.ForeColor = System.Drawing.Color.Black
        Me.Label67.Location = New System.Drawing.Point(20, 65)
        Me.Label67.Name = "Label67"
        Me.Label67.Text = "Liga cada saída do mapa a um D161 e a uma saída."
        Me.PictureBox10.Location = New System.Drawing.Point(400, 20)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(100, 100)
        Me.Button9.Location = New System.Drawing.Point(20, 110)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(90, 28)
        Me.Button9.Text = "Voltar"
        '
        'Panel11
        '
        Me.Panel11.Name = "Panel11"
        Me.Panel11.BackColor = System.Drawing.Color.White
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 16, System.Drawing.FontStyle.Bold)
        Me.Label66.ForeColor = System.Drawing.Color.Black
        Me.Label66.Location = New System.Drawing.Point(20, 20)
        Me.Label66.Name = "Label66"
        Me.Label66.Text = "Acionamentos por disparos"
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label69.ForeColor = System.Drawing.Color.Black
        Me.Label69.Location = New System.Drawing.Point(20, 65)
        Me.Label69.Name = "Label69"
        Me.Label69.Text = "Tabela da central que aciona saídas quando setores disparam."
        Me.PictureBox11.Location = New System.Drawing.Point(400, 20)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(100, 100)
        Me.Button10.Location = New System.Drawing.Point(20, 110)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(90, 28)
        Me.Button10.Text = "Voltar"
        '
        'Panel12
        '
        Me.Panel12.Name = "Panel12"
        Me.Panel12.BackColor = System.Drawing.Color.White
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 16, System.Drawing.FontStyle.Bold)
        Me.Label68.ForeColor = System.Drawing.Color.Black
        Me.Label68.Location = New System.Drawing.Point(20, 20)
        Me.Label68.Name = "Label68"
        Me.Label68.Text = "Sirenes"
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.Location = New System.Drawing.Point(20, 65)
        Me.Label71.Name = "Label71"
        Me.Label71.Text = "As saídas configuradas como sirenes tocam a cada novo disparo."
        Me.PictureBox12.Location = New System.Drawing.Point(400, 20)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(100, 100)
        Me.Button11.Location = New System.Drawing.Point(20, 110)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(90, 28)
        Me.Button11.Text = "Voltar"
        '
        'Panel13
        '
        Me.Panel13.Name = "Panel13"
        Me.Panel13.BackColor = System.Drawing.Color.White
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 16, System.Drawing.FontStyle.Bold)
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(20, 20)
        Me.Label51.Name = "Label51"
        Me.Label51.Text = "Email"
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.Location = New System.Drawing.Point(20, 65)
        Me.Label53.Name = "Label53"
        Me.Label53.Text = "Com o email ativado cada disparo é enviado por email."
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(20, 90)
        Me.Label63.Name = "Label63"
        Me.Label63.Text = "Email de origem: conta, senha, servidor SMTP e porta."
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label62.ForeColor = System.Drawing.Color.Black
        Me.Label62.Location = New System.Drawing.Point(20, 115)
        Me.Label62.Name = "Label62"
        Me.Label62.Text = "Email's de destino: nome e email."
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label70.ForeColor = System.Drawing.Color.Black
        Me.Label70.Location = New System.Drawing.Point(20, 140)
        Me.Label70.Name = "Label70"
        Me.Label70.Text = "Corpo do email: assunto e texto."
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.Location = New System.Drawing.Point(20, 165)
        Me.Label64.Name = "Label64"
        Me.Label64.Text = "Uma falha no envio fica registrada nos eventos."
        Me.PictureBox13.Location = New System.Drawing.Point(400, 20)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(100, 100)
        Me.Button12.Location = New System.Drawing.Point(20, 210)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(90, 28)
        Me.Button12.Text = "Voltar"
        '
        'Panel14
        '
        Me.Panel14.Name = "Panel14"
        Me.Panel14.BackColor = System.Drawing.Color.White
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 16, System.Drawing.FontStyle.Bold)
        Me.Label76.ForeColor = System.Drawing.Color.Black
        Me.Label76.Location = New System.Drawing.Point(20, 20)
        Me.Label76.Name = "Label76"
        Me.Label76.Text = "Menu do setor"
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label77.ForeColor = System.Drawing.Color.Black
        Me.Label77.Location = New System.Drawing.Point(20, 65)
        Me.Label77.Name = "Label77"
        Me.Label77.Text = "Clique com o botão direito no nome do setor para ligar ou desligar."
        Me.PictureBox14.Location = New System.Drawing.Point(400, 20)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(100, 100)
        Me.Button13.Location = New System.Drawing.Point(20, 110)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(90, 28)
        Me.Button13.Text = "Voltar"
        '
        'Panel15
        '
        Me.Panel15.Name = "Panel15"
        Me.Panel15.BackColor = System.Drawing.Color.White
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 16, System.Drawing.FontStyle.Bold)
        Me.Label72.ForeColor = System.Drawing.Color.Black
        Me.Label72.Location = New System.Drawing.Point(20, 20)
        Me.Label72.Name = "Label72"
        Me.Label72.Text = "Reset e Silencia"
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label73.ForeColor = System.Drawing.Color.Black
        Me.Label73.Location = New System.Drawing.Point(20, 65)
        Me.Label73.Name = "Label73"
        Me.Label73.Text = "Reset limpa os disparos; Silencia desliga as sirenes."
        Me.PictureBox15.Location = New System.Drawing.Point(400, 20)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(100, 100)
        Me.Button14.Location = New System.Drawing.Point(20, 110)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(90, 28)
        Me.Button14.Text = "Voltar"
        '
        'Panel16
        '
        Me.Panel16.Name = "Panel16"
        Me.Panel16.BackColor = System.Drawing.Color.White
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 16, System.Drawing.FontStyle.Bold)
        Me.Label74.ForeColor = System.Drawing.Color.Black
        Me.Label74.Location = New System.Drawing.Point(20, 20)
        Me.Label74.Name = "Label74"
        Me.Label74.Text = "Progr."
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label75.ForeColor = System.Drawing.Color.Black
        Me.Label75.Location = New System.Drawing.Point(20, 65)
        Me.Label75.Name = "Label75"
        Me.Label75.Text = "Cinco programas de horário que desabilitam setores."
        Me.PictureBox16.Location = New System.Drawing.Point(400, 20)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(100, 100)
        Me.Button15.Location = New System.Drawing.Point(20, 110)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(90, 28)
        Me.Button15.Text = "Voltar"
        '
        'Panel17
        '
        Me.Panel17.Name = "Panel17"
        Me.Panel17.BackColor = System.Drawing.Color.White
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 16, System.Drawing.FontStyle.Bold)
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(20, 20)
        Me.Label78.Name = "Label78"
        Me.Label78.Text = "Eventos e Relatórios"
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label79.ForeColor = System.Drawing.Color.Black
        Me.Label79.Location = New System.Drawing.Point(20, 65)
        Me.Label79.Name = "Label79"
        Me.Label79.Text = "Eventos lista os registros; Relatórios exporta para um arquivo."
        Me.PictureBox17.Location = New System.Drawing.Point(400, 20)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(100, 100)
        Me.Button16.Location = New System.Drawing.Point(20, 110)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(90, 28)
        Me.Button16.Text = "Voltar"
        '
        'Panel18
        '
        Me.Panel18.Name = "Panel18"
        Me.Panel18.BackColor = System.Drawing.Color.White
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 16, System.Drawing.FontStyle.Bold)
        Me.Label82.ForeColor = System.Drawing.Color.Black
        Me.Label82.Location = New System.Drawing.Point(20, 20)
        Me.Label82.Name = "Label82"
        Me.Label82.Text = "Ajuda do aplicativo D304"
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label80.ForeColor = System.Drawing.Color.Black
        Me.Label80.Location = New System.Drawing.Point(20, 65)
        Me.Label80.Name = "Label80"
        Me.Label80.Text = "Aplicativo de monitoração da central de incêndio D162 e dos seus módulos D161."
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Regular)
        Me.Label81.ForeColor = System.Drawing.Color.Black
        Me.Label81.Location = New System.Drawing.Point(20, 90)
        Me.Label81.Name = "Label81"
        Me.Label81.Text = "Clique em Índice para ver os assuntos."
        Me.PictureBox18.Location = New System.Drawing.Point(400, 20)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(100, 100)
        Me.Button17.Location = New System.Drawing.Point(20, 135)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(90, 28)
        Me.Button17.Text = "Índice"
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.ShapeContainer1)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.Label33)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.Button3)
        Me.Panel5.Controls.Add(Me.Label16)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.Label38)
        Me.Panel5.Controls.Add(Me.Label39)
        Me.Panel5.Controls.Add(Me.Button4)
        Me.Panel6.Controls.Add(Me.Label19)
        Me.Panel6.Controls.Add(Me.Label24)
        Me.Panel6.Controls.Add(Me.Label42)
        Me.Panel6.Controls.Add(Me.Label43)
        Me.Panel6.Controls.Add(Me.Button5)
        Me.Panel7.Controls.Add(Me.Label44)
        Me.Panel7.Controls.Add(Me.Label46)
        Me.Panel7.Controls.Add(Me.Label47)
        Me.Panel7.Controls.Add(Me.Label48)
        Me.Panel7.Controls.Add(Me.Label49)
        Me.Panel7.Controls.Add(Me.Label36)
        Me.Panel7.Controls.Add(Me.Label45)
        Me.Panel7.Controls.Add(Me.PictureBox7)
        Me.Panel7.Controls.Add(Me.Button6)
        Me.Panel8.Controls.Add(Me.Label54)
        Me.Panel8.Controls.Add(Me.Label56)
        Me.Panel8.Controls.Add(Me.PictureBox8)
        Me.Panel8.Controls.Add(Me.Button7)
        Me.Panel9.Controls.Add(Me.Label50)
        Me.Panel9.Controls.Add(Me.Label52)
        Me.Panel9.Controls.Add(Me.Label55)
        Me.Panel9.Controls.Add(Me.Label58)
        Me.Panel9.Controls.Add(Me.Label59)
        Me.Panel9.Controls.Add(Me.Label57)
        Me.Panel9.Controls.Add(Me.Label60)
        Me.Panel9.Controls.Add(Me.Label61)
        Me.Panel9.Controls.Add(Me.PictureBox9)
        Me.Panel9.Controls.Add(Me.Button8)
        Me.Panel10.Controls.Add(Me.Label65)
        Me.Panel10.Controls.Add(Me.Label67)
        Me.Panel10.Controls.Add(Me.PictureBox10)
        Me.Panel10.Controls.Add(Me.Button9)
        Me.Panel11.Controls.Add(Me.Label66)
        Me.Panel11.Controls.Add(Me.Label69)
        Me.Panel11.Controls.Add(Me.PictureBox11)
        Me.Panel11.Controls.Add(Me.Button10)
        Me.Panel12.Controls.Add(Me.Label68)
        Me.Panel12.Controls.Add(Me.Label71)
        Me.Panel12.Controls.Add(Me.PictureBox12)
        Me.Panel12.Controls.Add(Me.Button11)
        Me.Panel13.Controls.Add(Me.Label51)
        Me.Panel13.Controls.Add(Me.Label53)
        Me.Panel13.Controls.Add(Me.Label63)
        Me.Panel13.Controls.Add(Me.Label62)
        Me.Panel13.Controls.Add(Me.Label70)
        Me.Panel13.Controls.Add(Me.Label64)
        Me.Panel13.Controls.Add(Me.PictureBox13)
        Me.Panel13.Controls.Add(Me.Button12)
        Me.Panel14.Controls.Add(Me.Label76)
        Me.Panel14.Controls.Add(Me.Label77)
        Me.Panel14.Controls.Add(Me.PictureBox14)
        Me.Panel14.Controls.Add(Me.Button13)
        Me.Panel15.Controls.Add(Me.Label72)
        Me.Panel15.Controls.Add(Me.Label73)
        Me.Panel15.Controls.Add(Me.PictureBox15)
        Me.Panel15.Controls.Add(Me.Button14)
        Me.Panel16.Controls.Add(Me.Label74)
        Me.Panel16.Controls.Add(Me.Label75)
        Me.Panel16.Controls.Add(Me.PictureBox16)
        Me.Panel16.Controls.Add(Me.Button15)
        Me.Panel17.Controls.Add(Me.Label78)
        Me.Panel17.Controls.Add(Me.Label79)
        Me.Panel17.Controls.Add(Me.PictureBox17)
        Me.Panel17.Controls.Add(Me.Button16)
        Me.Panel18.Controls.Add(Me.Label82)
        Me.Panel18.Controls.Add(Me.Label80)
        Me.Panel18.Controls.Add(Me.Label81)
        Me.Panel18.Controls.Add(Me.PictureBox18)
        Me.Panel18.Controls.Add(Me.Button17)
        '
        'Help1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel16)
        Me.Controls.Add(Me.Panel17)
        Me.Controls.Add(Me.Panel18)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "Help1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ajuda"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
End Class
