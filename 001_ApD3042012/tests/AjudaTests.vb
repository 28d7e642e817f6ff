''' <summary>
''' Drives the Help1 window through a fixed run of link and button clicks and checks which panel is
''' visible after each one. The handler given to Quando records the visible panel names once before
''' the first click and again after each of the 14 Clica calls, 15 entries in all, and then clicks
''' ToolStripButton3. Help is opened from ToolStripButton18, and the test waits for all 15 entries
''' before comparing the whole sequence.
''' </summary>
Public Class AjudaTests

    <Fact>
    Public Sub Ajuda_abre_na_pagina_18_e_cada_link_e_voltar_levam_a_sua_pagina()
        Dim Paginas As New List(Of String)
        Dim Sublinhado As Boolean
        Quando(Of Help1)(Sub(h)
                             ' Names of all visible panels joined by commas, so two pages shown at
                             ' once would give one entry like Panel1,Panel3.
                             Dim Pagina = Function() String.Join(",", h.Controls.OfType(Of Panel).Where(Function(p) p.Visible).Select(Function(p) p.Name))
                             Dim Clica = Sub(c As Control)
                                             Evento(c, "OnClick")
                                             Paginas.Add(Pagina())
                                         End Sub
                             Paginas.Add(Pagina())
                             Clica(h.Button17)
                             Clica(h.Label2)
                             Clica(h.Label11)
                             Evento(h.Label45, "OnMouseHover")
                             Sublinhado = h.Label45.Font.Underline
                             Clica(h.Label45)
                             Clica(h.Button7)
                             Clica(h.Button6)
                             Clica(h.Label22)
                             Clica(h.Button16)
                             Clica(h.Button2)
                             Clica(h.Label3)
                             Clica(h.Label10)
                             Clica(h.Label61)
                             Clica(h.Button11)
                             Clica(h.Button8)
                             h.ToolStripButton3.PerformClick()
                         End Sub)
        NaTela(Sub() App().ToolStripButton18.PerformClick())
        Assert.True(Ate(Function() Paginas.Count = 15))
        Assert.Equal({"Panel18", "Panel1", "Panel3", "Panel7", "Panel8", "Panel7", "Panel3", "Panel17", "Panel3", "Panel1", "Panel4", "Panel9", "Panel12", "Panel9", "Panel4"}, Paginas)
        Assert.True(Sublinhado)
    End Sub

End Class
