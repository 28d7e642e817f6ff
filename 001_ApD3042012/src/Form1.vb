Imports System.Threading
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Xml
Imports System.Net.Mail
Imports System.Net.Mime
Imports System.Drawing.Printing


<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1

    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees that MyBase.Dispose runs even if disposing the component
        ' container throws, so the base Form still releases its own resources.
        Try
            ' The container is only disposed when disposing is True, not on a finalizer pass. It
            ' may still be Nothing when the designer placed nothing that needs it, hence the
            ' check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The same disposing flag is passed on, so the base class makes the same
            ' managed-or-finalizer choice as this override.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields are assigned inside InitializeComponent, called from New. Assigning
    ''' another instance to one of them later moves its Handles subscriptions to the new object and
    ''' detaches the old one.
    ''' </summary>
    Friend WithEvents Timer_Clock As System.Windows.Forms.Timer
    Friend WithEvents TimerComD161 As System.Windows.Forms.Timer
    Friend WithEvents TO_Processo As System.Windows.Forms.Timer
    Friend WithEvents TimerApSetores As System.Windows.Forms.Timer
    ''' <summary>
    ''' Context menu holding the items declared next to it; which control shows it is set where the
    ''' menu is attached.
    ''' </summary>
    Friend WithEvents CM_Setor As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LigaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesligaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SairToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These four side panels and ContentPanel are separate from ToolStrip1 and MenuStrip1. Each
    ''' stays Nothing unless InitializeComponent creates it.
    ''' </summary>
    Friend WithEvents BottomToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents TopToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents RightToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents LeftToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents ContentPanel As System.Windows.Forms.ToolStripContentPanel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ArquivosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FecharToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfiguraçõesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PortaSerialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TodosLigadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TodosDesligadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LógicaNormalAbertoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LógicaNormalFechadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetoresNoMapaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents To_RESET As System.Windows.Forms.Timer
    Friend WithEvents Timer_Panloc As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Two status labels besides ToolStripStatusLabel1. Their text is only whatever the designer or
    ''' later assignments give them.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLog As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaidasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcionamentoPorDisparoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcionamentosNoMapaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ConfiguraSirenesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailDeOrigemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailsDeDestinoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CorpoDoEmailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TimerEmail As System.Windows.Forms.Timer
    Friend WithEvents ToolStripComboBox2 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LimpaCentralToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Timer_Demo As System.Windows.Forms.Timer
    Friend WithEvents Tool_Demo As System.Windows.Forms.ToolStripButton
    Friend WithEvents SepDemo As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_Demo1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton19 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Sep_Projeto As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Load_Projeto As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The dialog object exists from InitializeComponent on, but nothing opens it here; showing it
    ''' and reading FileName are left to callers.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

    Public Reg_BackUp As Boolean
    ''' <summary>
    ''' Integer counters and modes without an initializer start at 0. The explicit "= 0" here
    ''' changes nothing.
    ''' </summary>
    Public Max_D161 As Integer = 0
    Public B_Registra As Integer = 0
    Public Str_Email As String = ""
    Public Recebendo_Registros As Integer = 0
    Public Reset_Modo As Integer = 0
    Public Sirene_on As Boolean
    ''' <summary>
    ''' Indices 0 to 1000, 1001 flags, all False at construction.
    ''' </summary>
    Public Sirenes_Ativas(1000) As Boolean
    ''' <summary>
    ''' Painel is a single reference, separate from the Paineis array, and is Nothing until
    ''' assigned.
    ''' </summary>
    Private Painel As PainelBasico
    ''' <summary>
    ''' 201 slots, indices 0 to 200, each Nothing until a PainelBasico is stored. Painel_Sel starts
    ''' at 0, which is a valid index, but the slot it selects may still be Nothing.
    ''' </summary>
    Friend Paineis(200) As PainelBasico
    Private Painel_Sel As Integer
    ''' <summary>
    ''' 202 by 1001 flags. The first bound is one larger than the highest index of Paineis, so a
    ''' loop over both must stop at 200 for the panel array.
    ''' </summary>
    Private Posicao_Setores(201, 1000) As Boolean
    ''' <summary>
    ''' These three shape and label references are Nothing until assigned, so any code that reads
    ''' them needs an instance first.
    ''' </summary>
    Private Area_Select As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private Area_Container As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private Setor_Select As System.Windows.Forms.Label
    ''' <summary>
    ''' Each DataTable here is created empty, with only its TableName set by the constructor, and is
    ''' paired with the path field that follows it. It has no columns or rows until columns are
    ''' defined or data is read in.
    ''' </summary>
    Public Data_Painel_Bk As New DataTable("Painel")
    ''' <summary>
    ''' Data files are located next to the executable, not the current working directory, so they
    ''' are found whatever folder the program is started from.
    ''' </summary>
    Public Arq_Painel_Bk As String = My.Application.Info.DirectoryPath & "\Paineis.xml"
    Public Data_Setores As New DataTable("Setores")
    Public Arq_Setores As String = My.Application.Info.DirectoryPath & "\Setores.xml"
    Public Data_Saidas As New DataTable("Saidas")
    Public Arq_Saidas As String = My.Application.Info.DirectoryPath & "\Saidas.xml"
    Public Setor_selecionado As Integer
    Public Dado_Setor As String
    ''' <summary>
    ''' Serial is created together with the form. SerialEve has no initializer, so it stays Nothing
    ''' and its Handles procedures receive no events until an instance is assigned to it.
    ''' </summary>
    Public Serial As New Global.Serial.Com.SerialProtocol
    ''' <summary>
    ''' Chr maps codes above 127 through the current ANSI code page, so the two characters produced
    ''' here depend on the system's regional settings.
    ''' </summary>
    Public END_MASTER As String = Chr(255) & Chr(253)
    Public Processo_PC As Integer
    Public Processo_Repete As Integer
    Public Pisca As Boolean = False
    ''' <summary>
    ''' The four configuration tables follow the same table-plus-path pattern. Their files are named
    ''' Data_CFG_*.xml and sit in the executable's folder.
    ''' </summary>
    Public Data_CFG_Setores As New DataTable("CfgSet")
    Public Arq_CFG_Setores As String = My.Application.Info.DirectoryPath & "\Data_CFG_Setores.xml"
    Public Data_CFG_Saidas As New DataTable("CfgOut")
    Public Arq_CFG_Saidas As String = My.Application.Info.DirectoryPath & "\Data_CFG_Saidas.xml"
    Public Data_CFG_Saidas_Reset As New DataTable("CfgOutRst")
    Public Arq_CFG_Saidas_Reset As String = My.Application.Info.DirectoryPath & "\Data_CFG_Saidas_Reset.xml"
    Public Data_CFG_Sirenes As New DataTable("CfgSir")
    Public Arq_CFG_Sirenes As String = My.Application.Info.DirectoryPath & "\Data_CFG_Sirenes.xml"
    Public Data_Eventos As New DataTable("Eventos")
    Public Arq_Eventos As String = My.Application.Info.DirectoryPath & "\Data_Eventos.xml"
    ''' <summary>
    ''' Ds is an empty DataSet. None of the tables above is added to it here, so each table stands
    ''' alone until code adds it.
    ''' </summary>
    Public Ds As New DataSet
    Public Data_Email_Origem As New DataTable("Origem")
    Public Arq_Email_Origem As String = My.Application.Info.DirectoryPath & "\Email_Origem.xml"
    Public Data_Email_Destino As New DataTable("Destino")
    Public Arq_Email_Destino As String = My.Application.Info.DirectoryPath & "\Email_Destino.xml"
    Public Data_Email_Mensagem As New DataTable("Mensagem")
    Public Arq_Email_Mensagem As String = My.Application.Info.DirectoryPath & "\Email_Mensagem.xml"
    ''' <summary>
    ''' Log_User and Log_Date start as the text "---", log_Ok as 0 and Log_Developer as False, the
    ''' state before any login data is set.
    ''' </summary>
    Public Log_User As String = "---"
    Public Log_Date As String = "---"
    Public log_Ok As Integer = 0
    Public Log_Developer As Boolean = False
    Public Data_Users As New DataTable("Users")
    ''' <summary>
    ''' Built the same way as the other paths, but with the extension ".000" instead of ".xml".
    ''' </summary>
    Public Arq_Users As String = My.Application.Info.DirectoryPath & "\Dataus.000"
    ''' <summary>
    ''' 801 entries each, indices 0 to 800. Setores_D161, Comunicacao_D161, Disparos_D161 and
    ''' D161_Eventos share this size.
    ''' </summary>
    Public Setores_D161(800) As Integer
    Public Comunicacao_D161(800) As Integer
    Public Disparos_D161(800) As Integer
    ''' <summary>
    ''' D161_Endereco starts at 0 and D161_Enderecado at False.
    ''' </summary>
    Public D161_Endereco As Integer
    Public D161_Enderecado As Boolean
    ''' <summary>
    ''' Eleven strings, indices 0 to 10. Elements of a String array start as Nothing, not "".
    ''' </summary>
    Public Dis_Time(10) As String
    ''' <summary>
    ''' Byte elements hold only 0 to 255. Demo_D161_Horario_dia, the Integer array it parallels, can
    ''' hold larger values, and copying those in would overflow.
    ''' </summary>
    Public Dis_Day(5) As Byte
    ''' <summary>
    ''' 6 by 65 bytes, indices 0 to 5 and 0 to 64. Demo_Dis_Set has the same shape.
    ''' </summary>
    Public Dis_Set(5, 64) As Byte
    ''' <summary>
    ''' Reg_Dis_Proc and Reg_Dis_Posicao both start at 0.
    ''' </summary>
    Public Reg_Dis_Proc As Integer
    Public Reg_Dis_Posicao As Integer
    Public D161_Eventos(800) As Integer
    ''' <summary>
    ''' Indices 0 to 4096, 4097 bytes, which is more entries than the 2505 integers of
    ''' Setores_Saidas.
    ''' </summary>
    Public Buffer_Setores_Saidas(4096) As Byte
    ''' <summary>
    ''' 501 rows of 5 columns, 2505 integers in all. Demo_saidas_prog has the same shape.
    ''' </summary>
    Public Setores_Saidas(500, 4) As Integer
    ''' <summary>
    ''' Reg_SetOut_Pos, Tempo_Form_Aguarde and Saida_Ctrl start at 0, and SetOut_Com_Ok starts at
    ''' False.
    ''' </summary>
    Public Reg_SetOut_Pos As Integer
    Public Tempo_Form_Aguarde As Integer
    Public SetOut_Com_Ok As Boolean
    ''' <summary>
    ''' Each of these three fields holds 0 to 255. Assigning an Integer outside that range raises an
    ''' OverflowException while integer overflow checks are enabled, which is the VB default.
    ''' </summary>
    Public Byte_Upper As Byte
    Public Byte_High As Byte
    Public Byte_Low As Byte
    ''' <summary>
    ''' 65 bytes each, indices 0 to 64. Saidas_Rx, Saidas_Tx and Demo_saidas share this size.
    ''' </summary>
    Public Saidas_Rx(64) As Byte
    Public Saidas_Tx(64) As Byte
    Public Saida_Ctrl As Integer
    ''' <summary>
    ''' Demo_D161 starts at 1 and Demo_D161_disparo at 1000. Unlike the other counters, these two do
    ''' not start at 0.
    ''' </summary>
    Private Demo_D161 As Integer = 1
    Private Demo_D161_disparo As Integer = 1000
    Private Demo_D161_disparo_rnd As Integer = 0
    ''' <summary>
    ''' 101 entries each, indices 0 to 100, far fewer than the 801 of the D161 arrays. A loop that
    ''' walks both kinds must stop at 100 for these two.
    ''' </summary>
    Private Demo_D161_disparado(100) As Integer
    Private Demo_D161_desligado(100) As Integer
    ''' <summary>
    ''' Sized like Dis_Time (11 entries) and Dis_Day (6 entries), the arrays they parallel.
    ''' </summary>
    Private Demo_D161_Horario(10) As String
    Private Demo_D161_Horario_dia(5) As Integer
    Private Demo_Dis_Set(5, 64) As Byte
    Private Demo_saidas(64) As Byte
    Private Demo_saidas_prog(500, 4) As Integer

    ''' <summary>
    ''' VB runs field initializers after the base constructor and before this body. All DataTables,
    ''' the path strings, Serial and END_MASTER therefore already exist when InitializeComponent
    ''' creates the controls and wires the WithEvents handlers.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
