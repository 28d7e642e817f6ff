<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form4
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
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form4))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.DataGridView5 = New System.Windows.Forms.DataGridView()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.todos5 = New System.Windows.Forms.CheckBox()
        Me.sab5 = New System.Windows.Forms.CheckBox()
        Me.sex5 = New System.Windows.Forms.CheckBox()
        Me.qui5 = New System.Windows.Forms.CheckBox()
        Me.qua5 = New System.Windows.Forms.CheckBox()
        Me.ter5 = New System.Windows.Forms.CheckBox()
        Me.seg5 = New System.Windows.Forms.CheckBox()
        Me.dom5 = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.fim5 = New System.Windows.Forms.MaskedTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ini5 = New System.Windows.Forms.MaskedTextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.DataGridView4 = New System.Windows.Forms.DataGridView()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.todos4 = New System.Windows.Forms.CheckBox()
        Me.sab4 = New System.Windows.Forms.CheckBox()
        Me.sex4 = New System.Windows.Forms.CheckBox()
        Me.qui4 = New System.Windows.Forms.CheckBox()
        Me.qua4 = New System.Windows.Forms.CheckBox()
        Me.ter4 = New System.Windows.Forms.CheckBox()
        Me.seg4 = New System.Windows.Forms.CheckBox()
        Me.dom4 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.fim4 = New System.Windows.Forms.MaskedTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ini4 = New System.Windows.Forms.MaskedTextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.todos3 = New System.Windows.Forms.CheckBox()
        Me.sab3 = New System.Windows.Forms.CheckBox()
        Me.sex3 = New System.Windows.Forms.CheckBox()
        Me.qui3 = New System.Windows.Forms.CheckBox()
        Me.qua3 = New System.Windows.Forms.CheckBox()
        Me.ter3 = New System.Windows.Forms.CheckBox()
        Me.seg3 = New System.Windows.Forms.CheckBox()
        Me.dom3 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.fim3 = New System.Windows.Forms.MaskedTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ini3 = New System.Windows.Forms.MaskedTextBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Todos1 = New System.Windows.Forms.CheckBox()
        Me.sab1 = New System.Windows.Forms.CheckBox()
        Me.sex1 = New System.Windows.Forms.CheckBox()
        Me.qui1 = New System.Windows.Forms.CheckBox()
        Me.qua1 = New System.Windows.Forms.CheckBox()
        Me.ter1 = New System.Windows.Forms.CheckBox()
        Me.seg1 = New System.Windows.Forms.CheckBox()
        Me.dom1 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.fim1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ini1 = New System.Windows.Forms.MaskedTextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.tod2 = New System.Windows.Forms.CheckBox()
        Me.sab2 = New System.Windows.Forms.CheckBox()
        Me.sex2 = New System.Windows.Forms.CheckBox()
        Me.qui2 = New System.Windows.Forms.CheckBox()
        Me.qua2 = New System.Windows.Forms.CheckBox()
        Me.ter2 = New System.Windows.Forms.CheckBox()
        Me.seg2 = New System.Windows.Forms.CheckBox()
        Me.dom2 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.fim2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ini2 = New System.Windows.Forms.MaskedTextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator2, Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButton2, Me.ToolStripSeparator3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(415, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(48, 22)
        Me.ToolStripButton1.Text = "Fechar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripButton2.Text = "Configurar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.DataGridView5)
        Me.TabPage5.Controls.Add(Me.Button9)
        Me.TabPage5.Controls.Add(Me.Button10)
        Me.TabPage5.Controls.Add(Me.Panel9)
        Me.TabPage5.Controls.Add(Me.Panel10)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(385, 212)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Progr. 5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'DataGridView5
        '
        Me.DataGridView5.AllowUserToAddRows = False
        Me.DataGridView5.AllowUserToDeleteRows = False
        Me.DataGridView5.AllowUserToResizeColumns = False
        Me.DataGridView5.AllowUserToResizeRows = False
        Me.DataGridView5.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView5.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView5.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView5.Location = New System.Drawing.Point(229, 7)
        Me.DataGridView5.Name = "DataGridView5"
        Me.DataGridView5.RowHeadersVisible = False
        Me.DataGridView5.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView5.Size = New System.Drawing.Size(148, 164)
        Me.DataGridView5.TabIndex = 54
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(229, 177)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(64, 28)
        Me.Button9.TabIndex = 56
        Me.Button9.Text = "Nenhum"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(313, 177)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(64, 28)
        Me.Button10.TabIndex = 55
        Me.Button10.Text = "Todos"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.todos5)
        Me.Panel9.Controls.Add(Me.sab5)
        Me.Panel9.Controls.Add(Me.sex5)
        Me.Panel9.Controls.Add(Me.qui5)
        Me.Panel9.Controls.Add(Me.qua5)
        Me.Panel9.Controls.Add(Me.ter5)
        Me.Panel9.Controls.Add(Me.seg5)
        Me.Panel9.Controls.Add(Me.dom5)
        Me.Panel9.Controls.Add(Me.Label13)
        Me.Panel9.Location = New System.Drawing.Point(7, 63)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(214, 132)
        Me.Panel9.TabIndex = 53
        '
        'todos5
        '
        Me.todos5.AutoSize = True
        Me.todos5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.todos5.Location = New System.Drawing.Point(135, 104)
        Me.todos5.Name = "todos5"
        Me.todos5.Size = New System.Drawing.Size(61, 17)
        Me.todos5.TabIndex = 70
        Me.todos5.Text = "Todos"
        Me.todos5.UseVisualStyleBackColor = True
        '
        'sab5
        '
        Me.sab5.AutoSize = True
        Me.sab5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sab5.Location = New System.Drawing.Point(135, 81)
        Me.sab5.Name = "sab5"
        Me.sab5.Size = New System.Drawing.Size(69, 17)
        Me.sab5.TabIndex = 69
        Me.sab5.Text = "Sabado"
        Me.sab5.UseVisualStyleBackColor = True
        '
        'sex5
        '
        Me.sex5.AutoSize = True
        Me.sex5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sex5.Location = New System.Drawing.Point(135, 58)
        Me.sex5.Name = "sex5"
        Me.sex5.Size = New System.Drawing.Size(58, 17)
        Me.sex5.TabIndex = 68
        Me.sex5.Text = "Sexta"
        Me.sex5.UseVisualStyleBackColor = True
        '
        'qui5
        '
        Me.qui5.AutoSize = True
        Me.qui5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qui5.Location = New System.Drawing.Point(135, 35)
        Me.qui5.Name = "qui5"
        Me.qui5.Size = New System.Drawing.Size(63, 17)
        Me.qui5.TabIndex = 67
        Me.qui5.Text = "Quinta"
        Me.qui5.UseVisualStyleBackColor = True
        '
        'qua5
        '
        Me.qua5.AutoSize = True
        Me.qua5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qua5.Location = New System.Drawing.Point(13, 104)
        Me.qua5.Name = "qua5"
        Me.qua5.Size = New System.Drawing.Size(64, 17)
        Me.qua5.TabIndex = 66
        Me.qua5.Text = "Quarta"
        Me.qua5.UseVisualStyleBackColor = True
        '
        'ter5
        '
        Me.ter5.AutoSize = True
        Me.ter5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ter5.Location = New System.Drawing.Point(13, 81)
        Me.ter5.Name = "ter5"
        Me.ter5.Size = New System.Drawing.Size(59, 17)
        Me.ter5.TabIndex = 65
        Me.ter5.Text = "Terça"
        Me.ter5.UseVisualStyleBackColor = True
        '
        'seg5
        '
        Me.seg5.AutoSize = True
        Me.seg5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seg5.Location = New System.Drawing.Point(13, 58)
        Me.seg5.Name = "seg5"
        Me.seg5.Size = New System.Drawing.Size(76, 17)
        Me.seg5.TabIndex = 64
        Me.seg5.Text = "Segunda"
        Me.seg5.UseVisualStyleBackColor = True
        '
        'dom5
        '
        Me.dom5.AutoSize = True
        Me.dom5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dom5.Location = New System.Drawing.Point(13, 35)
        Me.dom5.Name = "dom5"
        Me.dom5.Size = New System.Drawing.Size(75, 17)
        Me.dom5.TabIndex = 63
        Me.dom5.Text = "Domingo"
        Me.dom5.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 13)
        Me.Label13.TabIndex = 60
        Me.Label13.Text = "Dias"
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.fim5)
        Me.Panel10.Controls.Add(Me.Label14)
        Me.Panel10.Controls.Add(Me.Label15)
        Me.Panel10.Controls.Add(Me.ini5)
        Me.Panel10.Location = New System.Drawing.Point(7, 7)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(214, 50)
        Me.Panel10.TabIndex = 52
        '
        'fim5
        '
        Me.fim5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fim5.Location = New System.Drawing.Point(145, 14)
        Me.fim5.Mask = "00:00"
        Me.fim5.Name = "fim5"
        Me.fim5.Size = New System.Drawing.Size(53, 20)
        Me.fim5.TabIndex = 70
        Me.fim5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.fim5.ValidatingType = GetType(Date)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(113, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(26, 13)
        Me.Label14.TabIndex = 69
        Me.Label14.Text = "Fim"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 13)
        Me.Label15.TabIndex = 68
        Me.Label15.Text = "Inicio"
        '
        'ini5
        '
        Me.ini5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ini5.Location = New System.Drawing.Point(50, 14)
        Me.ini5.Mask = "00:00"
        Me.ini5.Name = "ini5"
        Me.ini5.Size = New System.Drawing.Size(53, 20)
        Me.ini5.TabIndex = 67
        Me.ini5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ini5.ValidatingType = GetType(Date)
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Button7)
        Me.TabPage4.Controls.Add(Me.Button8)
        Me.TabPage4.Controls.Add(Me.DataGridView4)
        Me.TabPage4.Controls.Add(Me.Panel7)
        Me.TabPage4.Controls.Add(Me.Panel8)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(385, 212)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Progr. 4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(229, 177)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(64, 28)
        Me.Button7.TabIndex = 56
        Me.Button7.Text = "Nenhum"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(313, 177)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(64, 28)
        Me.Button8.TabIndex = 55
        Me.Button8.Text = "Todos"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'DataGridView4
        '
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.AllowUserToDeleteRows = False
        Me.DataGridView4.AllowUserToResizeColumns = False
        Me.DataGridView4.AllowUserToResizeRows = False
        Me.DataGridView4.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView4.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView4.Location = New System.Drawing.Point(229, 7)
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.RowHeadersVisible = False
        Me.DataGridView4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView4.Size = New System.Drawing.Size(148, 164)
        Me.DataGridView4.TabIndex = 54
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.todos4)
        Me.Panel7.Controls.Add(Me.sab4)
        Me.Panel7.Controls.Add(Me.sex4)
        Me.Panel7.Controls.Add(Me.qui4)
        Me.Panel7.Controls.Add(Me.qua4)
        Me.Panel7.Controls.Add(Me.ter4)
        Me.Panel7.Controls.Add(Me.seg4)
        Me.Panel7.Controls.Add(Me.dom4)
        Me.Panel7.Controls.Add(Me.Label10)
        Me.Panel7.Location = New System.Drawing.Point(7, 63)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(214, 132)
        Me.Panel7.TabIndex = 53
        '
        'todos4
        '
        Me.todos4.AutoSize = True
        Me.todos4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.todos4.Location = New System.Drawing.Point(135, 104)
        Me.todos4.Name = "todos4"
        Me.todos4.Size = New System.Drawing.Size(61, 17)
        Me.todos4.TabIndex = 70
        Me.todos4.Text = "Todos"
        Me.todos4.UseVisualStyleBackColor = True
        '
        'sab4
        '
        Me.sab4.AutoSize = True
        Me.sab4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sab4.Location = New System.Drawing.Point(135, 81)
        Me.sab4.Name = "sab4"
        Me.sab4.Size = New System.Drawing.Size(69, 17)
        Me.sab4.TabIndex = 69
        Me.sab4.Text = "Sabado"
        Me.sab4.UseVisualStyleBackColor = True
        '
        'sex4
        '
        Me.sex4.AutoSize = True
        Me.sex4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sex4.Location = New System.Drawing.Point(135, 58)
        Me.sex4.Name = "sex4"
        Me.sex4.Size = New System.Drawing.Size(58, 17)
        Me.sex4.TabIndex = 68
        Me.sex4.Text = "Sexta"
        Me.sex4.UseVisualStyleBackColor = True
        '
        'qui4
        '
        Me.qui4.AutoSize = True
        Me.qui4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qui4.Location = New System.Drawing.Point(135, 35)
        Me.qui4.Name = "qui4"
        Me.qui4.Size = New System.Drawing.Size(63, 17)
        Me.qui4.TabIndex = 67
        Me.qui4.Text = "Quinta"
        Me.qui4.UseVisualStyleBackColor = True
        '
        'qua4
        '
        Me.qua4.AutoSize = True
        Me.qua4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qua4.Location = New System.Drawing.Point(13, 104)
        Me.qua4.Name = "qua4"
        Me.qua4.Size = New System.Drawing.Size(64, 17)
        Me.qua4.TabIndex = 66
        Me.qua4.Text = "Quarta"
        Me.qua4.UseVisualStyleBackColor = True
        '
        'ter4
        '
        Me.ter4.AutoSize = True
        Me.ter4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ter4.Location = New System.Drawing.Point(13, 81)
        Me.ter4.Name = "ter4"
        Me.ter4.Size = New System.Drawing.Size(59, 17)
        Me.ter4.TabIndex = 65
        Me.ter4.Text = "Terça"
        Me.ter4.UseVisualStyleBackColor = True
        '
        'seg4
        '
        Me.seg4.AutoSize = True
        Me.seg4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seg4.Location = New System.Drawing.Point(13, 58)
        Me.seg4.Name = "seg4"
        Me.seg4.Size = New System.Drawing.Size(76, 17)
        Me.seg4.TabIndex = 64
        Me.seg4.Text = "Segunda"
        Me.seg4.UseVisualStyleBackColor = True
        '
        'dom4
        '
        Me.dom4.AutoSize = True
        Me.dom4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dom4.Location = New System.Drawing.Point(13, 35)
        Me.dom4.Name = "dom4"
        Me.dom4.Size = New System.Drawing.Size(75, 17)
        Me.dom4.TabIndex = 63
        Me.dom4.Text = "Domingo"
        Me.dom4.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 13)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "Dias"
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.fim4)
        Me.Panel8.Controls.Add(Me.Label11)
        Me.Panel8.Controls.Add(Me.Label12)
        Me.Panel8.Controls.Add(Me.ini4)
        Me.Panel8.Location = New System.Drawing.Point(7, 7)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(214, 50)
        Me.Panel8.TabIndex = 52
        '
        'fim4
        '
        Me.fim4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fim4.Location = New System.Drawing.Point(145, 14)
        Me.fim4.Mask = "00:00"
        Me.fim4.Name = "fim4"
        Me.fim4.Size = New System.Drawing.Size(53, 20)
        Me.fim4.TabIndex = 70
        Me.fim4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.fim4.ValidatingType = GetType(Date)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(113, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(26, 13)
        Me.Label11.TabIndex = 69
        Me.Label11.Text = "Fim"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 13)
        Me.Label12.TabIndex = 68
        Me.Label12.Text = "Inicio"
        '
        'ini4
        '
        Me.ini4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ini4.Location = New System.Drawing.Point(50, 14)
        Me.ini4.Mask = "00:00"
        Me.ini4.Name = "ini4"
        Me.ini4.Size = New System.Drawing.Size(53, 20)
        Me.ini4.TabIndex = 67
        Me.ini4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ini4.ValidatingType = GetType(Date)
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Button5)
        Me.TabPage3.Controls.Add(Me.Button6)
        Me.TabPage3.Controls.Add(Me.DataGridView3)
        Me.TabPage3.Controls.Add(Me.Panel5)
        Me.TabPage3.Controls.Add(Me.Panel6)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(385, 212)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Progr. 3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(229, 177)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(64, 28)
        Me.Button5.TabIndex = 56
        Me.Button5.Text = "Nenhum"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(313, 177)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(64, 28)
        Me.Button6.TabIndex = 55
        Me.Button6.Text = "Todos"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.AllowUserToResizeColumns = False
        Me.DataGridView3.AllowUserToResizeRows = False
        Me.DataGridView3.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView3.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView3.Location = New System.Drawing.Point(229, 7)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.RowHeadersVisible = False
        Me.DataGridView3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView3.Size = New System.Drawing.Size(148, 164)
        Me.DataGridView3.TabIndex = 54
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.todos3)
        Me.Panel5.Controls.Add(Me.sab3)
        Me.Panel5.Controls.Add(Me.sex3)
        Me.Panel5.Controls.Add(Me.qui3)
        Me.Panel5.Controls.Add(Me.qua3)
        Me.Panel5.Controls.Add(Me.ter3)
        Me.Panel5.Controls.Add(Me.seg3)
        Me.Panel5.Controls.Add(Me.dom3)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Location = New System.Drawing.Point(7, 63)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(214, 132)
        Me.Panel5.TabIndex = 53
        '
        'todos3
        '
        Me.todos3.AutoSize = True
        Me.todos3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.todos3.Location = New System.Drawing.Point(135, 104)
        Me.todos3.Name = "todos3"
        Me.todos3.Size = New System.Drawing.Size(61, 17)
        Me.todos3.TabIndex = 70
        Me.todos3.Text = "Todos"
        Me.todos3.UseVisualStyleBackColor = True
        '
        'sab3
        '
        Me.sab3.AutoSize = True
        Me.sab3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sab3.Location = New System.Drawing.Point(135, 81)
        Me.sab3.Name = "sab3"
        Me.sab3.Size = New System.Drawing.Size(69, 17)
        Me.sab3.TabIndex = 69
        Me.sab3.Text = "Sabado"
        Me.sab3.UseVisualStyleBackColor = True
        '
        'sex3
        '
        Me.sex3.AutoSize = True
        Me.sex3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sex3.Location = New System.Drawing.Point(135, 58)
        Me.sex3.Name = "sex3"
        Me.sex3.Size = New System.Drawing.Size(58, 17)
        Me.sex3.TabIndex = 68
        Me.sex3.Text = "Sexta"
        Me.sex3.UseVisualStyleBackColor = True
        '
        'qui3
        '
        Me.qui3.AutoSize = True
        Me.qui3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qui3.Location = New System.Drawing.Point(135, 35)
        Me.qui3.Name = "qui3"
        Me.qui3.Size = New System.Drawing.Size(63, 17)
        Me.qui3.TabIndex = 67
        Me.qui3.Text = "Quinta"
        Me.qui3.UseVisualStyleBackColor = True
        '
        'qua3
        '
        Me.qua3.AutoSize = True
        Me.qua3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qua3.Location = New System.Drawing.Point(13, 104)
        Me.qua3.Name = "qua3"
        Me.qua3.Size = New System.Drawing.Size(64, 17)
        Me.qua3.TabIndex = 66
        Me.qua3.Text = "Quarta"
        Me.qua3.UseVisualStyleBackColor = True
        '
        'ter3
        '
        Me.ter3.AutoSize = True
        Me.ter3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ter3.Location = New System.Drawing.Point(13, 81)
        Me.ter3.Name = "ter3"
        Me.ter3.Size = New System.Drawing.Size(59, 17)
        Me.ter3.TabIndex = 65
        Me.ter3.Text = "Terça"
        Me.ter3.UseVisualStyleBackColor = True
        '
        'seg3
        '
        Me.seg3.AutoSize = True
        Me.seg3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seg3.Location = New System.Drawing.Point(13, 58)
        Me.seg3.Name = "seg3"
        Me.seg3.Size = New System.Drawing.Size(76, 17)
        Me.seg3.TabIndex = 64
        Me.seg3.Text = "Segunda"
        Me.seg3.UseVisualStyleBackColor = True
        '
        'dom3
        '
        Me.dom3.AutoSize = True
        Me.dom3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dom3.Location = New System.Drawing.Point(13, 35)
        Me.dom3.Name = "dom3"
        Me.dom3.Size = New System.Drawing.Size(75, 17)
        Me.dom3.TabIndex = 63
        Me.dom3.Text = "Domingo"
        Me.dom3.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 13)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Dias"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.fim3)
        Me.Panel6.Controls.Add(Me.Label8)
        Me.Panel6.Controls.Add(Me.Label9)
        Me.Panel6.Controls.Add(Me.ini3)
        Me.Panel6.Location = New System.Drawing.Point(7, 7)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(214, 50)
        Me.Panel6.TabIndex = 52
        '
        'fim3
        '
        Me.fim3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fim3.Location = New System.Drawing.Point(145, 14)
        Me.fim3.Mask = "00:00"
        Me.fim3.Name = "fim3"
        Me.fim3.Size = New System.Drawing.Size(53, 20)
        Me.fim3.TabIndex = 70
        Me.fim3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.fim3.ValidatingType = GetType(Date)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(113, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(26, 13)
        Me.Label8.TabIndex = 69
        Me.Label8.Text = "Fim"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 68
        Me.Label9.Text = "Inicio"
        '
        'ini3
        '
        Me.ini3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ini3.Location = New System.Drawing.Point(50, 14)
        Me.ini3.Mask = "00:00"
        Me.ini3.Name = "ini3"
        Me.ini3.Size = New System.Drawing.Size(53, 20)
        Me.ini3.TabIndex = 67
        Me.ini3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ini3.ValidatingType = GetType(Date)
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DataGridView1)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(385, 212)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Progr. 1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(228, 6)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.Size = New System.Drawing.Size(148, 164)
        Me.DataGridView1.TabIndex = 49
        Me.DataGridView1.Visible = False
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(246, 35)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(123, 21)
        Me.Label16.TabIndex = 58
        Me.Label16.Text = "Aguarde"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(228, 176)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(64, 28)
        Me.Button2.TabIndex = 51
        Me.Button2.Text = "Nenhum"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(312, 176)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 28)
        Me.Button1.TabIndex = 50
        Me.Button1.Text = "Todos"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Todos1)
        Me.Panel2.Controls.Add(Me.sab1)
        Me.Panel2.Controls.Add(Me.sex1)
        Me.Panel2.Controls.Add(Me.qui1)
        Me.Panel2.Controls.Add(Me.qua1)
        Me.Panel2.Controls.Add(Me.ter1)
        Me.Panel2.Controls.Add(Me.seg1)
        Me.Panel2.Controls.Add(Me.dom1)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Location = New System.Drawing.Point(6, 62)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(214, 132)
        Me.Panel2.TabIndex = 48
        '
        'Todos1
        '
        Me.Todos1.AutoSize = True
        Me.Todos1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Todos1.Location = New System.Drawing.Point(135, 104)
        Me.Todos1.Name = "Todos1"
        Me.Todos1.Size = New System.Drawing.Size(61, 17)
        Me.Todos1.TabIndex = 70
        Me.Todos1.Text = "Todos"
        Me.Todos1.UseVisualStyleBackColor = True
        '
        'sab1
        '
        Me.sab1.AutoSize = True
        Me.sab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sab1.Location = New System.Drawing.Point(135, 81)
        Me.sab1.Name = "sab1"
        Me.sab1.Size = New System.Drawing.Size(69, 17)
        Me.sab1.TabIndex = 69
        Me.sab1.Text = "Sabado"
        Me.sab1.UseVisualStyleBackColor = True
        '
        'sex1
        '
        Me.sex1.AutoSize = True
        Me.sex1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sex1.Location = New System.Drawing.Point(135, 58)
        Me.sex1.Name = "sex1"
        Me.sex1.Size = New System.Drawing.Size(58, 17)
        Me.sex1.TabIndex = 68
        Me.sex1.Text = "Sexta"
        Me.sex1.UseVisualStyleBackColor = True
        '
        'qui1
        '
        Me.qui1.AutoSize = True
        Me.qui1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qui1.Location = New System.Drawing.Point(135, 35)
        Me.qui1.Name = "qui1"
        Me.qui1.Size = New System.Drawing.Size(63, 17)
        Me.qui1.TabIndex = 67
        Me.qui1.Text = "Quinta"
        Me.qui1.UseVisualStyleBackColor = True
        '
        'qua1
        '
        Me.qua1.AutoSize = True
        Me.qua1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qua1.Location = New System.Drawing.Point(13, 104)
        Me.qua1.Name = "qua1"
        Me.qua1.Size = New System.Drawing.Size(64, 17)
        Me.qua1.TabIndex = 66
        Me.qua1.Text = "Quarta"
        Me.qua1.UseVisualStyleBackColor = True
        '
        'ter1
        '
        Me.ter1.AutoSize = True
        Me.ter1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ter1.Location = New System.Drawing.Point(13, 81)
        Me.ter1.Name = "ter1"
        Me.ter1.Size = New System.Drawing.Size(59, 17)
        Me.ter1.TabIndex = 65
        Me.ter1.Text = "Terça"
        Me.ter1.UseVisualStyleBackColor = True
        '
        'seg1
        '
        Me.seg1.AutoSize = True
        Me.seg1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seg1.Location = New System.Drawing.Point(13, 58)
        Me.seg1.Name = "seg1"
        Me.seg1.Size = New System.Drawing.Size(76, 17)
        Me.seg1.TabIndex = 64
        Me.seg1.Text = "Segunda"
        Me.seg1.UseVisualStyleBackColor = True
        '
        'dom1
        '
        Me.dom1.AutoSize = True
        Me.dom1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dom1.Location = New System.Drawing.Point(13, 35)
        Me.dom1.Name = "dom1"
        Me.dom1.Size = New System.Drawing.Size(75, 17)
        Me.dom1.TabIndex = 63
        Me.dom1.Text = "Domingo"
        Me.dom1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 60
        Me.Label3.Text = "Dias"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.fim1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.ini1)
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(214, 50)
        Me.Panel1.TabIndex = 47
        '
        'fim1
        '
        Me.fim1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fim1.Location = New System.Drawing.Point(145, 14)
        Me.fim1.Mask = "00:00"
        Me.fim1.Name = "fim1"
        Me.fim1.Size = New System.Drawing.Size(53, 20)
        Me.fim1.TabIndex = 70
        Me.fim1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.fim1.ValidatingType = GetType(Date)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(113, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "Fim"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "Inicio"
        '
        'ini1
        '
        Me.ini1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ini1.Location = New System.Drawing.Point(50, 14)
        Me.ini1.Mask = "00:00"
        Me.ini1.Name = "ini1"
        Me.ini1.Size = New System.Drawing.Size(53, 20)
        Me.ini1.TabIndex = 67
        Me.ini1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ini1.ValidatingType = GetType(Date)
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(12, 39)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(393, 238)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.DataGridView2)
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(385, 212)
        Me.TabPage2.TabIndex = 5
        Me.TabPage2.Text = "Progr. 2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(229, 177)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(64, 28)
        Me.Button3.TabIndex = 56
        Me.Button3.Text = "Nenhum"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(313, 177)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(64, 28)
        Me.Button4.TabIndex = 55
        Me.Button4.Text = "Todos"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToResizeColumns = False
        Me.DataGridView2.AllowUserToResizeRows = False
        Me.DataGridView2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView2.Location = New System.Drawing.Point(229, 7)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView2.Size = New System.Drawing.Size(148, 164)
        Me.DataGridView2.TabIndex = 54
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.tod2)
        Me.Panel3.Controls.Add(Me.sab2)
        Me.Panel3.Controls.Add(Me.sex2)
        Me.Panel3.Controls.Add(Me.qui2)
        Me.Panel3.Controls.Add(Me.qua2)
        Me.Panel3.Controls.Add(Me.ter2)
        Me.Panel3.Controls.Add(Me.seg2)
        Me.Panel3.Controls.Add(Me.dom2)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Location = New System.Drawing.Point(7, 63)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(214, 132)
        Me.Panel3.TabIndex = 53
        '
        'tod2
        '
        Me.tod2.AutoSize = True
        Me.tod2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tod2.Location = New System.Drawing.Point(135, 104)
        Me.tod2.Name = "tod2"
        Me.tod2.Size = New System.Drawing.Size(61, 17)
        Me.tod2.TabIndex = 70
        Me.tod2.Text = "Todos"
        Me.tod2.UseVisualStyleBackColor = True
        '
        'sab2
        '
        Me.sab2.AutoSize = True
        Me.sab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sab2.Location = New System.Drawing.Point(135, 81)
        Me.sab2.Name = "sab2"
        Me.sab2.Size = New System.Drawing.Size(69, 17)
        Me.sab2.TabIndex = 69
        Me.sab2.Text = "Sabado"
        Me.sab2.UseVisualStyleBackColor = True
        '
        'sex2
        '
        Me.sex2.AutoSize = True
        Me.sex2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sex2.Location = New System.Drawing.Point(135, 58)
        Me.sex2.Name = "sex2"
        Me.sex2.Size = New System.Drawing.Size(58, 17)
        Me.sex2.TabIndex = 68
        Me.sex2.Text = "Sexta"
        Me.sex2.UseVisualStyleBackColor = True
        '
        'qui2
        '
        Me.qui2.AutoSize = True
        Me.qui2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qui2.Location = New System.Drawing.Point(135, 35)
        Me.qui2.Name = "qui2"
        Me.qui2.Size = New System.Drawing.Size(63, 17)
        Me.qui2.TabIndex = 67
        Me.qui2.Text = "Quinta"
        Me.qui2.UseVisualStyleBackColor = True
        '
        'qua2
        '
        Me.qua2.AutoSize = True
        Me.qua2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qua2.Location = New System.Drawing.Point(13, 104)
        Me.qua2.Name = "qua2"
        Me.qua2.Size = New System.Drawing.Size(64, 17)
        Me.qua2.TabIndex = 66
        Me.qua2.Text = "Quarta"
        Me.qua2.UseVisualStyleBackColor = True
        '
        'ter2
        '
        Me.ter2.AutoSize = True
        Me.ter2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ter2.Location = New System.Drawing.Point(13, 81)
        Me.ter2.Name = "ter2"
        Me.ter2.Size = New System.Drawing.Size(59, 17)
        Me.ter2.TabIndex = 65
        Me.ter2.Text = "Terça"
        Me.ter2.UseVisualStyleBackColor = True
        '
        'seg2
        '
        Me.seg2.AutoSize = True
        Me.seg2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seg2.Location = New System.Drawing.Point(13, 58)
        Me.seg2.Name = "seg2"
        Me.seg2.Size = New System.Drawing.Size(76, 17)
        Me.seg2.TabIndex = 64
        Me.seg2.Text = "Segunda"
        Me.seg2.UseVisualStyleBackColor = True
        '
        'dom2
        '
        Me.dom2.AutoSize = True
        Me.dom2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dom2.Location = New System.Drawing.Point(13, 35)
        Me.dom2.Name = "dom2"
        Me.dom2.Size = New System.Drawing.Size(75, 17)
        Me.dom2.TabIndex = 63
        Me.dom2.Text = "Domingo"
        Me.dom2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "Dias"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.fim2)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.ini2)
        Me.Panel4.Location = New System.Drawing.Point(7, 7)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(214, 50)
        Me.Panel4.TabIndex = 52
        '
        'fim2
        '
        Me.fim2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fim2.Location = New System.Drawing.Point(145, 14)
        Me.fim2.Mask = "00:00"
        Me.fim2.Name = "fim2"
        Me.fim2.Size = New System.Drawing.Size(53, 20)
        Me.fim2.TabIndex = 70
        Me.fim2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.fim2.ValidatingType = GetType(Date)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(113, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 13)
        Me.Label5.TabIndex = 69
        Me.Label5.Text = "Fim"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 68
        Me.Label6.Text = "Inicio"
        '
        'ini2
        '
        Me.ini2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ini2.Location = New System.Drawing.Point(50, 14)
        Me.ini2.Mask = "00:00"
        Me.ini2.Name = "ini2"
        Me.ini2.Size = New System.Drawing.Size(53, 20)
        Me.ini2.TabIndex = 67
        Me.ini2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ini2.ValidatingType = GetType(Date)
        '
        'Form4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(415, 283)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Form4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Desabilitação horária"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Todos1 As System.Windows.Forms.CheckBox
    Friend WithEvents sab1 As System.Windows.Forms.CheckBox
    Friend WithEvents sex1 As System.Windows.Forms.CheckBox
    Friend WithEvents qui1 As System.Windows.Forms.CheckBox
    Friend WithEvents qua1 As System.Windows.Forms.CheckBox
    Friend WithEvents ter1 As System.Windows.Forms.CheckBox
    Friend WithEvents seg1 As System.Windows.Forms.CheckBox
    Friend WithEvents dom1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents fim1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ini1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents tod2 As System.Windows.Forms.CheckBox
    Friend WithEvents sab2 As System.Windows.Forms.CheckBox
    Friend WithEvents sex2 As System.Windows.Forms.CheckBox
    Friend WithEvents qui2 As System.Windows.Forms.CheckBox
    Friend WithEvents qua2 As System.Windows.Forms.CheckBox
    Friend WithEvents ter2 As System.Windows.Forms.CheckBox
    Friend WithEvents seg2 As System.Windows.Forms.CheckBox
    Friend WithEvents dom2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents fim2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ini2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents DataGridView5 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents todos5 As System.Windows.Forms.CheckBox
    Friend WithEvents sab5 As System.Windows.Forms.CheckBox
    Friend WithEvents sex5 As System.Windows.Forms.CheckBox
    Friend WithEvents qui5 As System.Windows.Forms.CheckBox
    Friend WithEvents qua5 As System.Windows.Forms.CheckBox
    Friend WithEvents ter5 As System.Windows.Forms.CheckBox
    Friend WithEvents seg5 As System.Windows.Forms.CheckBox
    Friend WithEvents dom5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents fim5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ini5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents todos4 As System.Windows.Forms.CheckBox
    Friend WithEvents sab4 As System.Windows.Forms.CheckBox
    Friend WithEvents sex4 As System.Windows.Forms.CheckBox
    Friend WithEvents qui4 As System.Windows.Forms.CheckBox
    Friend WithEvents qua4 As System.Windows.Forms.CheckBox
    Friend WithEvents ter4 As System.Windows.Forms.CheckBox
    Friend WithEvents seg4 As System.Windows.Forms.CheckBox
    Friend WithEvents dom4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents fim4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ini4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents todos3 As System.Windows.Forms.CheckBox
    Friend WithEvents sab3 As System.Windows.Forms.CheckBox
    Friend WithEvents sex3 As System.Windows.Forms.CheckBox
    Friend WithEvents qui3 As System.Windows.Forms.CheckBox
    Friend WithEvents qua3 As System.Windows.Forms.CheckBox
    Friend WithEvents ter3 As System.Windows.Forms.CheckBox
    Friend WithEvents seg3 As System.Windows.Forms.CheckBox
    Friend WithEvents dom3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents fim3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ini3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label

End Class
