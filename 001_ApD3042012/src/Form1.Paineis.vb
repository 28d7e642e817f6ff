' Builds display panels in the Paineis array and switches between them, then draws markers and
' lines onto the selected one. Each panel is a docked Panel holding a filling PictureBox, with a
' "Retorna" button on the picture. Painel_Sel is shared state: ApPainel sets it, and Add_Figura
' and AddSubSetor draw onto the picture of the panel it names, so that panel must first be built
' by AddPainel. ConectaSerial changes the serial port from a menu item after a permission check
' and saves the choice to settings.
Imports System.IO.Ports
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Security.Cryptography


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the controls for slot Pos and adds its panel to the form. The return button is hidden
    ''' only when Painel_Sel is 1 at call time, so visibility depends on the selection before this
    ''' panel exists.
    ''' </summary>
    Public Sub AddPainel(ByVal Pos As Integer)
        With Paineis(Pos)
            .Painel = New Panel
            .Picture = New PictureBox
            .Nome = "Painel: " & Format(Pos, "")
            .BtRetorno = New Button
            .BtRetorno.AutoSize = True
            .BtRetorno.FlatStyle = FlatStyle.Standard
            .BtRetorno.Location = New Point(100, 100)
            .BtRetorno.AllowDrop = True
            .BtRetorno.Text = "Retorna"
            .BtRetorno.Cursor = Cursors.Arrow
            .BtRetorno.Font = New Font(.BtRetorno.Font, FontStyle.Bold)
            If Painel_Sel <> 1 Then .BtRetorno.Visible = True Else .BtRetorno.Visible = False
            ' ReDim takes an upper bound, so Area and Area_Retangulo hold indices 0 to 200 and
            ' Setores holds 0 to 1000.
            ReDim .Area(200)
            ReDim .Area_Retangulo(200)
            ReDim .Setores(1000)
            .Picture.Image = Nothing : .PictureFile = ""
            .Picture.SizeMode = PictureBoxSizeMode.AutoSize
            .Picture.BackColor = Color.LightGray
            .Picture.Dock = DockStyle.Fill
            .Picture.Visible = True
            .Painel.AllowDrop = True
            .Painel.BorderStyle = BorderStyle.FixedSingle
            .Painel.AutoScroll = True
            .Painel.AutoSize = True
            .Painel.Dock = DockStyle.Fill
            .Painel.Top = 100
            Me.Controls.Add(.Painel)
            .Painel.Controls.Add(.Picture)
            ' The button is a child of the picture rather than the panel, so it moves with the
            ' image when the panel scrolls.
            .Picture.Controls.Add(.BtRetorno)
            .BtRetorno.BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' e picks size and Tag: 1 gives a 12-by-12 button tagged "Fig1", and 2 gives a 20-by-20 button
    ''' tagged "Fig2". Any other value adds a default-sized button with no tag, which ApPainel will
    ''' not raise.
    ''' </summary>
    Private Sub Add_Figura(ByVal e As Integer, ByVal px As Integer, ByVal py As Integer)
        With Paineis(Painel_Sel)
            Dim Fig As New Button
            Fig.FlatStyle = FlatStyle.Flat
            Fig.FlatAppearance.BorderSize = 1
            Fig.FlatAppearance.BorderColor = Color.Black()
            Fig.FlatAppearance.MouseDownBackColor = Color.Gray
            Fig.FlatAppearance.MouseOverBackColor = Color.Gray
            Fig.BackColor = Color.Yellow
            Fig.Location = New Point(px, py)
            Select Case e
                Case 1
                    Fig.Size = New Size(12, 12)
                    Fig.Tag = "Fig1"

                Case 2
                    Fig.Size = New Size(20, 20)
                    Fig.Tag = "Fig2"
            End Select
            .Picture.Controls.Add(Fig)

        End With
    End Sub

    ''' <summary>
    ''' Each BringToFront moves a control to the top, so the order of the passes sets the stacking.
    ''' Shape containers go first, then labels, then Fig buttons, then containers tagged "Area…",
    ''' and the return button ends on top.
    ''' </summary>
    Public Sub ApPainel(ByVal Pos As Integer)

        HidePaineis()

        With Paineis(Pos)

            .Painel.Visible = True
            Painel_Sel = Pos

            Dim x As Control
            For Each x In .Picture.Controls
                If TypeOf x Is ShapeContainer Then x.BringToFront()
            Next
            For Each x In .Picture.Controls
                If TypeOf x Is Label Then
                    x.BringToFront()
                    Dim teste As String = x.Tag
                    ' Labels whose tag starts with "Sd" keep their colour, and all other labels
                    ' turn dark blue.
                    If teste.Substring(0, 2) <> "Sd" Then
                        x.BackColor = Color.DarkBlue
                    End If
                End If
            Next
            For Each x In .Picture.Controls
                If TypeOf x Is Button Then
                    Dim teste As String = x.Tag
                    If teste = "Fig1" Or teste = "Fig2" Then x.BringToFront()
                End If
            Next

            For Each x In .Picture.Controls
                If TypeOf x Is ShapeContainer Then
                    Dim teste As String = x.Tag
                    ' At least five characters are required even though only the first four are
                    ' compared. For example, "Area1" is raised, but "Area" alone is not.
                    If teste.Length >= 5 Then
                        If teste.Substring(0, 4) = "Area" Then x.BringToFront()
                    End If
                End If
            Next
            For Each x In .Picture.Controls
                If TypeOf x Is Button Then
                    Dim teste As String = x.Text
                    If teste = "Retorna" Then x.BringToFront()
                End If
            Next
        End With

        Refresh()

    End Sub

    ''' <summary>
    ''' Only slots 1 to 200 are visited, and slots without a Panel are skipped.
    ''' </summary>
    Public Sub HidePaineis()
        For i As Integer = 1 To 200
            If Paineis(i).Painel IsNot Nothing Then Paineis(i).Painel.Visible = False
        Next
    End Sub

    ''' <summary>
    ''' Each call wraps one line from (x1,y1) to (x2,y2) in its own ShapeContainer, tagged with nome
    ''' and docked over the selected picture. That tag is what ApPainel tests for the "Area" prefix.
    ''' </summary>
    Public Sub AddSubSetor(ByVal nome As String, ByVal x1 As Integer, ByVal x2 As Integer, ByVal y1 As Integer, ByVal y2 As Integer, ByVal cor As Color, ByVal borda As Integer, ByVal Tip As String)

        Dim Pai As New ShapeContainer

        Dim LinhaShp As New LineShape
        With LinhaShp
            .StartPoint = New Point(x1, y1)
            .EndPoint = New Point(x2, y2)
            .BorderWidth = borda
            .BorderColor = cor
            .Cursor = Cursors.Arrow
        End With
        With Pai
            .Tag = nome
            .Shapes.Add(LinhaShp)
            .Dock = DockStyle.Fill
            Paineis(Painel_Sel).Picture.Controls.Add(Pai)
        End With
    End Sub

    Public Sub ConectaSerial(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Passes when log_Ok is &HFF or has the 4 bit set. For example, 6 passes and 3 is refused.
        If log_Ok = &HFF Or log_Ok And 4 Then
        Else
            MsgBox("Este usuário não tem permissão para configurar o aplicativo!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The sender's Tag names the port. If connecting throws, "Nenhuma" is connected instead,
        ' and the menu checks, saved setting and status label all show that value.
        Dim x As String = sender.tag
        Try
            Serial.ConectaSerial(x)
        Catch ex As Exception
            x = "Nenhuma"
            Serial.ConectaSerial(x)
        End Try

        For Each itm In PortaSerialToolStripMenuItem.DropDownItems

            If itm.Tag = x Then
                itm.Checked = True
            Else
                itm.Checked = False
            End If
        Next
        My.Settings.PortaSerial = x
        My.Settings.Save()
        My.Settings.Reload()
        ToolStripStatusLabel1.Text = "Porta: " & x
    End Sub


End Class
