' Builds the map screens from the loaded tables. Panel rows create panels with a background image
' and clickable areas. Sector rows draw a line, a label and up to ten subitems on their panel.
' Output rows place clickable labels and copy each shown output's name and visibility into
' Data_CFG_Saidas, which is then written to XML. Hovering a sector label derives a selected input
' index; clicking an output label checks permission, reads the output's bit in Saidas_Rx and sends
' an on or off command, clearing linked sector trigger counters when switching off. Object rows
' attach to whichever panel row came before them, so row order in the panel table matters.
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds panels from Data_Painel_Bk, then sectors from Data_Setores, then outputs from
    ''' Data_Saidas, and finally shows panel 1; an empty Data_Painel_Bk returns at once and skips
    ''' all three steps.
    ''' </summary>
    Private Sub Carrega_Projeto()
        Dim Painel_n, i As Integer
        Dim Figura As String = ""
        Dim Arquivo As String = ""
        Dim ToolTip1 As ToolTip
        Dim fs As IO.FileStream
        Dim ctrl_Picture As Control
        Dim fontName As String       ' Font name.
        Dim fontSize As Integer      ' Font size.
        Dim fnt As Font
        Dim lb As Label
        Dim Drw2 As ShapeContainer
        Dim line2 As LineShape
        Dim Drw As DataRow
        Dim color2 As Color
        Dim Border As Integer
        Dim Qtde_Subitens As Integer
        Dim N_Saida As Integer
        Dim fntlb As Font
        Dim lbSaida As Label

        With Data_Painel_Bk
            If .Rows.Count = 0 Then
                Exit Sub
            End If
            For i = 0 To .Rows.Count - 1
                ' A row with Objeto False defines a panel; every other row is an object placed on
                ' the panel chosen by the most recent panel row, because Painel_Sel changes only
                ' in this branch.
                If .Rows(i).Item("Objeto") = False Then
                    Figura = .Rows(i).Item("Nome")
                    If .Rows(i).Item("Id") = 0 Then
                        Painel_n = 1
                    Else
                        ' The panel number is read with Val from the seventh character of Nome
                        ' onward, so digits there such as "12" give panel 12, and no leading
                        ' digits give 0.
                        Painel_n = Val(Figura.Substring(6))
                    End If
                    Painel_Sel = Painel_n
                    AddPainel(Painel_n)
                    Paineis(Painel_Sel).BtRetorno.Left = .Rows(i).Item("Bt_Retorno_x")
                    Paineis(Painel_Sel).BtRetorno.Top = .Rows(i).Item("Bt_Retorno_y")
                    Paineis(Painel_Sel).BtRetorno.Tag = .Rows(i).Item("Retorno")
                    ToolTip1 = New ToolTip
                    ' Format with an empty format string gives the plain number as text.
                    ToolTip1.SetToolTip(Paineis(Painel_Sel).BtRetorno, "Retorna para area " & Format(.Rows(i).Item("Retorno"), ""))

                    ' The Picture column is appended straight to the application folder path, with
                    ' no separator added in between.
                    Figura = My.Application.Info.DirectoryPath + .Rows(i).Item("Picture")
                    If .Rows(i).Item("Picture") <> "" Then
                        With Paineis(Painel_Sel)
                            .Picture.Dock = DockStyle.None
                            ' The stream is closed in Finally whether or not the image decodes.
                            fs = New System.IO.FileStream(Figura, IO.FileMode.Open) 'abre arquivo como imagem
                            Try
                                .Picture.Image = Image.FromStream(fs)      'carrega imagem
                            Finally
                                fs.Close()                                  'fecha arquivo
                            End Try
                            .PictureFile = Figura                         'indica nome do arquivo da figura salva no controle
                            ' AutoSize makes the picture box take the image's size, which the next
                            ' two lines use to centre it; for example, a panel 800 wide and an
                            ' image 600 wide give Left = 100.
                            .Picture.SizeMode = PictureBoxSizeMode.AutoSize
                            .Picture.Left = (.Painel.Width - .Picture.Width) / 2
                            .Picture.Top = (.Painel.Height - .Picture.Height) / 2
                            .Picture.Visible = True
                            .Picture.SendToBack()

                            ' Child controls of the picture are raised above it only when the
                            ' form's Tag is non-empty.
                            For Each ctrl_Picture In .Picture.Controls
                                If Me.Tag <> "" Then
                                    ctrl_Picture.BringToFront()
                                End If
                            Next
                        End With
                    End If
                ' Fig1 and Fig2 rows add figure type 1 or 2 at the row's x and y.
                ElseIf .Rows(i).Item("Tag") = "Fig1" Or .Rows(i).Item("Tag") = "Fig2" Then
                    If .Rows(i).Item("Tag") = "Fig1" Then
                        Add_Figura(1, .Rows(i).Item("x"), .Rows(i).Item("y"))
                    Else
                        Add_Figura(2, .Rows(i).Item("x"), .Rows(i).Item("y"))
                    End If
                Else
                    Figura = .Rows(i).Item("Tag")
                    ' The area number is read with Val from the sixth character of the Tag onward.
                    N_Saida = Val(Figura.Substring(5))              'pega Número da area
                    Paineis(Painel_Sel).Area(N_Saida) = New ShapeContainer
                    Paineis(Painel_Sel).Area_Retangulo(N_Saida) = New RectangleShape
                    Paineis(Painel_Sel).Area(N_Saida).Dock = DockStyle.Fill
                    Paineis(Painel_Sel).Area(N_Saida).Tag = "Area " & Format(N_Saida, "")

                    Paineis(Painel_Sel).Area_Retangulo(N_Saida).Location = New System.Drawing.Point(.Rows(i).Item("x"), .Rows(i).Item("y"))
                    Paineis(Painel_Sel).Area_Retangulo(N_Saida).Width = .Rows(i).Item("w")
                    Paineis(Painel_Sel).Area_Retangulo(N_Saida).Height = .Rows(i).Item("h")
                    Paineis(Painel_Sel).Area_Retangulo(N_Saida).Cursor = Cursors.Hand
                    Paineis(Painel_Sel).Area_Retangulo(N_Saida).BorderColor = Color.Black

                    Paineis(Painel_Sel).Area(N_Saida).Shapes.Add(Paineis(Painel_Sel).Area_Retangulo(N_Saida))
                    ' Each area gets its own fill-docked ShapeContainer holding one rectangle,
                    ' added inside the picture so x and y are relative to the image.
                    Paineis(Painel_Sel).Picture.Controls.Add(Paineis(Painel_Sel).Area(N_Saida))
                End If
            Next
        End With
        ' Clears the sector-position grid for panel indexes 0 to 200 and sector indexes 0 to 1000
        ' before the loop below sets the drawn ones.
        For i = 0 To 200
            For N_Saida = 0 To 1000
                Posicao_Setores(i, N_Saida) = False
            Next
        Next
        With Data_Setores
            ' This reads rows 0 to 999, or as many as the table holds. A Painel_N of 0 means the
            ' zone is not drawn.
            For i = 0 To Math.Min(999, .Rows.Count - 1)
                Painel_Sel = .Rows(i).Item("Painel_N")
                If Painel_Sel <> 0 Then
                    ' Sector numbers are one-based (row index + 1); the same number goes into
                    ' Posicao_Setores and into the "Setor" and "Lb" tags that Setor_Sel later
                    ' parses.
                    Posicao_Setores(Painel_Sel, i + 1) = True

                    color2 = Color.Gray
                    Border = .Rows(i).Item("Border")
                    Drw2 = New ShapeContainer
                    line2 = New LineShape
                    Drw2.Dock = DockStyle.Fill

                    line2.StartPoint = New System.Drawing.Point(.Rows(i).Item("x1"),
                                                  .Rows(i).Item("y1"))
                    line2.EndPoint = New System.Drawing.Point(.Rows(i).Item("x2"),
                                                .Rows(i).Item("y2"))
                    line2.BorderWidth = Border
                    line2.BorderColor = color2
                    line2.Cursor = Cursors.Arrow
                    Drw2.Tag = "Setor" & Format(i + 1, "")
                    Drw2.Shapes.Add(line2)
                    Drw2.Dock = DockStyle.Fill
                    Paineis(Painel_Sel).Picture.Controls.Add(Drw2)

                    ' The label is bold Arial 10 with AutoSize on, so the Width and Height taken
                    ' from the row can be replaced by the size of the text.
                    lb = New Label

                    fontName = "Arial"
                    fontSize = 10
                    fnt = New Font(fontName, fontSize, FontStyle.Regular)
                    lb.Font = fnt

                    lb.AutoSize = True
                    lb.Font = New Font(lb.Font, FontStyle.Bold)
                    lb.Height = .Rows(i).Item("Height")
                    lb.Width = .Rows(i).Item("Width")
                    lb.BackColor = Color.DarkBlue
                    lb.ForeColor = Color.White
                    lb.Text = .Rows(i).Item("Nome")
                    lb.Location = New System.Drawing.Point(.Rows(i).Item("Lbx"),
                                                           .Rows(i).Item("Lby"))
                    lb.Tag = "Lb" & Format(i + 1, "")
                    lb.TextAlign = ContentAlignment.MiddleCenter
                    lb.Cursor = Cursors.Arrow
                    lb.ContextMenuStrip = CM_Setor
                    ' Hovering selects the sector through Setor_Sel, which reads the number back
                    ' from the "Lb" tag.
                    AddHandler lb.MouseHover, AddressOf Setor_Sel
                    Paineis(Painel_Sel).Picture.Controls.Add(lb)

                    ' The k-th subitem is added when the count is at least k for k up to 9, and
                    ' the tenth only when the count is exactly 10; AddSubSetor receives x1, x2,
                    ' y1, y2 in that order.
                    Qtde_Subitens = .Rows(i).Item("subitens")

                    If Qtde_Subitens >= 1 Then
                        AddSubSetor("subitem - Setor" & Format(i + 1, "") & " - 1",
                            .Rows(i).Item("s1_x1"), .Rows(i).Item("s1_x2"),
                            .Rows(i).Item("s1_y1"), .Rows(i).Item("s1_y2"),
                            color2, Border, .Rows(i).Item("Nome"))
                    End If
                    If Qtde_Subitens >= 2 Then
                        AddSubSetor("subitem - Setor" & Format(i + 1, "") & " - 2",
                            .Rows(i).Item("s2_x1"), .Rows(i).Item("s2_x2"),
                            .Rows(i).Item("s2_y1"), .Rows(i).Item("s2_y2"),
                            color2, Border, .Rows(i).Item("Nome"))
                    End If
                    If Qtde_Subitens >= 3 Then
                        AddSubSetor("subitem - Setor" & Format(i + 1, "") & " - 3",
                            .Rows(i).Item("s3_x1"), .Rows(i).Item("s3_x2"),
                            .Rows(i).Item("s3_y1"), .Rows(i).Item("s3_y2"),
                            color2, Border, .Rows(i).Item("Nome"))
                    End If
                    If Qtde_Subitens >= 4 Then
                        AddSubSetor("subitem - Setor" & Format(i + 1, "") & " - 4",
                            .Rows(i).Item("s4_x1"), .Rows(i).Item("s4_x2"),
                            .Rows(i).Item("s4_y1"), .Rows(i).Item("s4_y2"),
                            color2, Border, .Rows(i).Item("Nome"))
                    End If
                    If Qtde_Subitens >= 5 Then
                        AddSubSetor("subitem - Setor" & Format(i + 1, "") & " - 5",
                            .Rows(i).Item("s5_x1"), .Rows(i).Item("s5_x2"),
                            .Rows(i).Item("s5_y1"), .Rows(i).Item("s5_y2"),
                            color2, Border, .Rows(i).Item("Nome"))
                    End If
                    If Qtde_Subitens >= 6 Then
                        AddSubSetor("subitem - Setor" & Format(i + 1, "") & " - 6",
                            .Rows(i).Item("s6_x1"), .Rows(i).Item("s6_x2"),
                            .Rows(i).Item("s6_y1"), .Rows(i).Item("s6_y2"),
                            color2, Border, .Rows(i).Item("Nome"))
                    End If
                    If Qtde_Subitens >= 7 Then
                        AddSubSetor("subitem - Setor" & Format(i + 1, "") & " - 7",
                            .Rows(i).Item("s7_x1"), .Rows(i).Item("s7_x2"),
                            .Rows(i).Item("s7_y1"), .Rows(i).Item("s7_y2"),
                            color2, Border, .Rows(i).Item("Nome"))
                    End If
                    If Qtde_Subitens >= 8 Then
                        AddSubSetor("subitem - Setor" & Format(i + 1, "") & " - 8",
                            .Rows(i).Item("s8_x1"), .Rows(i).Item("s8_x2"),
                            .Rows(i).Item("s8_y1"), .Rows(i).Item("s8_y2"),
                            color2, Border, .Rows(i).Item("Nome"))
                    End If
                    If Qtde_Subitens >= 9 Then
                        AddSubSetor("subitem - Setor" & Format(i + 1, "") & " - 9",
                            .Rows(i).Item("s9_x1"), .Rows(i).Item("s9_x2"),
                            .Rows(i).Item("s9_y1"), .Rows(i).Item("s9_y2"),
                            color2, Border, .Rows(i).Item("Nome"))
                    End If
                    If Qtde_Subitens = 10 Then
                        AddSubSetor("subitem - Setor" & Format(i + 1, "") & " - 10",
                            .Rows(i).Item("s10_x1"), .Rows(i).Item("s10_x2"),
                            .Rows(i).Item("s10_y1"), .Rows(i).Item("s10_y2"),
                            color2, Border, .Rows(i).Item("Nome"))
                    End If
                End If
            Next
        End With
        With Data_Saidas
            For Each Drw In .Rows
                ' A Painel of 0 means the output is not shown, and its row in Data_CFG_Saidas is
                ' then left unchanged.
                Painel_Sel = Drw("Painel")
                If Painel_Sel <> 0 Then
                    lbSaida = New Label
                    fontName = "Arial"
                    fontSize = 10
                    fntlb = New Font(fontName, fontSize, FontStyle.Regular)
                    lbSaida.Font = fntlb
                    lbSaida.Font = New Font(lbSaida.Font, FontStyle.Bold)
                    lbSaida.Height = 25
                    lbSaida.BackColor = Color.Silver
                    lbSaida.ForeColor = Color.Black
                    lbSaida.BorderStyle = BorderStyle.FixedSingle
                    lbSaida.Image = My.Resources.ldoff
                    lbSaida.ImageAlign = ContentAlignment.MiddleLeft
                    lbSaida.Text = Drw("Nome")
                    ' Width is 20 plus 9 per character, with 10 more for names under seven
                    ' characters; for example, "Sirene" (6 characters) gives 20 + 54 + 10 = 84.
                    lbSaida.Width = 20 + lbSaida.Text.Length * 9
                    If lbSaida.Text.Length < 7 Then
                        lbSaida.Width += 10
                    End If

                    ' Output Id n maps to row n−1 of Data_CFG_Saidas, which stores visibility as
                    ' the text "sim" or "não" rather than a Boolean.
                    Data_CFG_Saidas.Rows(Drw("Id") - 1).Item("Nome") = Drw("Nome")
                    If Drw("Visivel") = False Then
                        Data_CFG_Saidas.Rows(Drw("Id") - 1).Item("Visivel") = "não"
                    Else
                        Data_CFG_Saidas.Rows(Drw("Id") - 1).Item("Visivel") = "sim"
                    End If

                    lbSaida.Location = New System.Drawing.Point(Drw("Lbx"), Drw("Lby"))
                    lbSaida.Tag = "Sd" & Drw("Id")
                    lbSaida.TextAlign = ContentAlignment.MiddleRight
                    AddHandler lbSaida.MouseDown, AddressOf Saida_Sel
                    ' A visible output keeps its fixed width and image; a hidden one is autosized
                    ' and has its image removed.
                    If Drw("Visivel") = True Then
                        lbSaida.Visible = True
                        lbSaida.AutoSize = False
                    Else
                        lbSaida.Visible = False
                        lbSaida.AutoSize = True
                        lbSaida.Image = Nothing
                    End If
                    Paineis(Painel_Sel).Picture.Controls.Add(lbSaida)
                End If
            Next
        End With
        ' The XML is written once, after every output row has been copied into Data_CFG_Saidas.
        Data_CFG_Saidas.WriteXml(Arq_CFG_Saidas)
        ApPainel(1)
    End Sub
    ''' <summary>
    ''' Turns the hovered label's "Lb" tag into a sector number and sets Setor_selecionado to twice
    ''' that sector's D161, minus 1 when Entrada is "1", minus 1 more; for example, D161 = 3 gives 4
    ''' with Entrada "1" and 5 otherwise. The menu item text is then set to name the sector.
    ''' </summary>
    Private Sub Setor_Sel(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Text As String
        Dim N_Setor As Integer
        Text = sender.tag
        N_Setor = Text.Substring(2)
        Setor_selecionado = Data_CFG_Setores.Rows(N_Setor - 1).Item("D161") * 2
        If Data_CFG_Setores.Rows(N_Setor - 1).Item("Entrada") = "1" Then
            Setor_selecionado -= 1
        End If
        Setor_selecionado -= 1
        ToolStripMenuItem3.Text = "Setor  " & Text.Substring(2)
    End Sub
    Private Sub Saida_Sel(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Saida As Integer
        Dim Bitmask() As Byte = {1, 2, 4, 8, 16, 32, 64, 128}
        Dim Nome, Tag As String
        ' The click proceeds only when log_Ok is 255 or has the bit of value 2 set; otherwise a
        ' message is shown and nothing changes.
        If log_Ok <> 255 And (log_Ok And 2) = 0 Then
            MsgBox("Este usuário não tem permissão para configurar a central!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Tag = sender.tag
        Nome = sender.text
        ' The label turns light blue once permission passes, even if the output has no D161 value
        ' below.
        sender.backcolor = Color.LightBlue

        ' A tag of "Sd5" gives Saida 5, which uses row 4 of the configuration tables.
        Saida = Tag.Substring(2)
        If Data_CFG_Saidas(Saida - 1).Item("D161") > 0 Then
            ' Saida_Ctrl is not a local, so it keeps this value when TxProc is called; it is D161
            ' × 2, minus 1 when Saida is "1", so D161 = 3 with Saida "1" gives 5.
            Saida_Ctrl = Data_CFG_Saidas(Saida - 1).Item("D161") * 2
            If (Data_CFG_Saidas(Saida - 1).Item("Saida") = "1") Then
                Saida_Ctrl -= 1
            End If
            ' The one-based Saida_Ctrl selects a bit of Saidas_Rx: byte Int((n−1)/8) with mask
            ' Bitmask((n−1) Mod 8), so 5 gives byte 0 and mask 16, and 10 gives byte 1 and mask 2.
            ' A set bit takes the off branch; a clear bit takes the on branch.
            If (Saidas_Rx(Int((Saida_Ctrl - 1) / 8)) And Bitmask((Saida_Ctrl - 1) Mod 8)) Then
                ' Before the off command is sent, the trigger counters of the sectors linked to
                ' this output are cleared.
                Reset_Disparos_D161(Saida)
                TxProc(Processos.P_CTRL_OUT_OFF)
                Registra_Ap(Nome + " desliga")
            Else
                TxProc(Processos.P_CTRL_OUT_ON)
                Registra_Ap(Nome + " liga")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Zeroes the Disparos_D161 entries of the sectors listed in the Setores column of row Saida−1
    ''' of Data_CFG_Saidas_Reset; an empty list logs nothing and clears nothing.
    ''' </summary>
    Private Sub Reset_Disparos_D161(ByVal Saida As Integer)
        Dim Setores() As String
        Dim i, Entrada As Integer
        Dim Setor_l As String
        Setor_l = Data_CFG_Saidas_Reset.Rows(Saida - 1).Item("Setores")
        If Setor_l Is Nothing Then
            Exit Sub
        End If
        If Setor_l.Length = 0 Then
            Exit Sub
        End If
        Registra_Ap("Setores (" + Setor_l + ") resetados pela saida " + Data_CFG_Saidas.Rows(Saida - 1).Item("Nome"))
        ' Each comma-separated item is a one-based sector number, so "2,5" reads rows 1 and 4 of
        ' Data_CFG_Setores.
        Setores = Setor_l.Split(",")
        For i = 0 To Setores.Length - 1
            ' The index is D161 × 2, minus 1 when Entrada is "1", without the further −1 that
            ' Setor_Sel applies; for example, D161 = 3 with Entrada "1" clears entry 5.
            Entrada = CInt(Data_CFG_Setores.Rows(CInt(Setores(i)) - 1).Item("D161")) * 2
            If Data_CFG_Setores(CInt(Setores(i)) - 1).Item("Entrada") = "1" Then
                Entrada -= 1
            End If
            Disparos_D161(Entrada) = 0
        Next
    End Sub
End Class
