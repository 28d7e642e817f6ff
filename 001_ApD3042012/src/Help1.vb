' Runs a paged help window in which each numbered Panel is one page and at most one page shows at
' a time. Ap_Help is the single navigation point: Load docks the top-level panels to fill the form
' and opens page 18, and each link label or back button passes a fixed page number to it. The link
' labels share hover handlers that underline them like hyperlinks, and a timer blinks a line
' shape.
Imports Microsoft.VisualBasic

Partial Public Class Help1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls are declared WithEvents so the Handles clauses below can bind to them; each PanelN
    ''' is the page that Ap_Help(N) shows, so a panel's number and its Case in Ap_Help must stay in
    ''' step.
    ''' </summary>
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Label81 As System.Windows.Forms.Label



    ''' <summary>
    ''' One handler serves every link label named in the Handles list, so a new link gets the hover
    ''' effect only when it is added to this list and to the MouseLeave list below.
    ''' </summary>
    Private Sub Label1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        Label33.MouseHover, Label23.MouseHover, Label22.MouseHover, Label21.MouseHover, Label20.MouseHover, Label17.MouseHover, _
        Label12.MouseHover, Label11.MouseHover, Label10.MouseHover, Label6.MouseHover, Label3.MouseHover, Label2.MouseHover, _
        Label1.MouseHover, Label45.MouseHover, Label57.MouseHover, Label60.MouseHover, Label61.MouseHover
        ' A new Font is built for each hover because a Font's style cannot be changed once it is
        ' created; only Underline differs from the font that MouseLeave sets.
        Dim NewFont As New Font("Microsoft Sans Serif", 12, FontStyle.Bold Or FontStyle.Underline)
        With CType(sender, Label)
            ' The label's current font is disposed before it is replaced, so repeated hovering
            ' does not pile up undisposed font handles.
            .Font.Dispose()
            .Font = NewFont
        End With

    End Sub


    ''' <summary>
    ''' Restores the same 12-point bold face without the underline, so a label looks the same before
    ''' hovering and after leaving it.
    ''' </summary>
    Private Sub Label1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        Label33.MouseLeave, Label23.MouseLeave, Label22.MouseLeave, Label21.MouseLeave, Label20.MouseLeave, Label17.MouseLeave, _
        Label12.MouseLeave, Label11.MouseLeave, Label10.MouseLeave, Label6.MouseLeave, Label3.MouseLeave, Label2.MouseLeave, _
        Label1.MouseLeave, Label45.MouseLeave, Label57.MouseLeave, Label60.MouseLeave, Label61.MouseLeave

        Dim NewFont As New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        With CType(sender, Label)
            .Font.Dispose()
            .Font = NewFont
        End With

    End Sub

    ''' <summary>
    ''' Dispose releases the form and its child controls, and Close then runs on the same instance.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        Me.Close()
    End Sub

    Private Sub Help1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only direct children of the form are visited, so only the page panels get docked; a
        ' panel nested inside a page keeps its layout.
        For Each ctrl As Object In Controls
            If TypeOf ctrl Is Panel Then
                ' Dock is set through late binding on an Object variable, which compiles only with
                ' Option Strict Off.
                ctrl.Dock = DockStyle.Fill
            End If
        Next
        ' Page 18 is the start page, shown once the docking above has sized every page to the
        ' form.
        Ap_Help(18)
    End Sub
    ''' <summary>
    ''' Shows help page Pos by first hiding every top-level panel and then making only PanelPos
    ''' visible. The panels are all docked to fill the form, so skipping the hide step would leave
    ''' the previous page on screen, and which page shows would then depend on z-order. For example,
    ''' Ap_Help(5) hides all the pages and shows Panel5. A Pos outside 1 to 18 matches no Case, so
    ''' every page stays hidden and the form is blank.
    ''' </summary>
    Private Sub Ap_Help(ByVal Pos As Integer)
        ' Only direct children of the form are hidden here, so a panel nested inside a page keeps
        ' its own Visible setting and follows its parent page.
        For Each ctrl As Object In Controls
            If TypeOf ctrl Is Panel Then
                ctrl.Visible = False

            End If
        Next
        Select Case Pos
            Case 1
                Panel1.Visible = True

            Case 2
                Panel2.Visible = True

            Case 3
                Panel3.Visible = True

            Case 4
                Panel4.Visible = True

            Case 5
                Panel5.Visible = True

            Case 6
                Panel6.Visible = True

            Case 7
                Panel7.Visible = True

            Case 8
                Panel8.Visible = True

            Case 9
                Panel9.Visible = True

            Case 10
                Panel10.Visible = True

            Case 11
                Panel11.Visible = True

            Case 12
                Panel12.Visible = True

            Case 13
                Panel13.Visible = True

            Case 14
                Panel14.Visible = True

            Case 15
                Panel15.Visible = True

            Case 16
                Panel16.Visible = True

            Case 17
                Panel17.Visible = True

            Case 18
                Panel18.Visible = True

        End Select

    End Sub

    ''' <summary>
    ''' Each single-purpose handler maps one control to a fixed page number; here Label1 opens page
    ''' 2.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Call Ap_Help(2)

    End Sub

    ''' <summary>
    ''' Button1, Button2 and Button3 all return to page 1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call Ap_Help(1)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Call Ap_Help(1)
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        Call Ap_Help(3)
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        Call Ap_Help(4)

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call Ap_Help(1)
    End Sub

    ''' <summary>
    ''' Each tick flips LineShape2 between Red and LightPink, so the line blinks with a full cycle
    ''' every two ticks. A border of any other colour becomes Red on the first tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If LineShape2.BorderColor = Color.Red Then
            LineShape2.BorderColor = Color.LightPink
        Else
            LineShape2.BorderColor = Color.Red
        End If

    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        Call Ap_Help(5)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Call Ap_Help(2)
    End Sub

    ''' <summary>
    ''' Label23 and Label33 both lead to page 6.
    ''' </summary>
    Private Sub Label23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label23.Click
        Call Ap_Help(6)
    End Sub

    Private Sub Label33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label33.Click
        Call Ap_Help(6)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Call Ap_Help(3)
    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click
        Call Ap_Help(7)
    End Sub


    ''' <summary>
    ''' Links of pages 2, 3, 4, 7 and 9 to their topics, and the back buttons of those topics.
    ''' </summary>
    Private Sub Links_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Label10.Click, Label12.Click, Label17.Click, Label20.Click, Label21.Click, Label22.Click, Label45.Click, _
        Label57.Click, Label60.Click, Label61.Click
        ' Pages are chosen by the control's Name string, so renaming a label in the designer
        ' silently breaks its link: no Case matches, Ap_Help is not called, and the current page
        ' stays shown. For example, clicking Label45 calls Ap_Help(8), which hides all pages and
        ' shows Panel8.
        Select Case CType(sender, Label).Name
            ' Label10 opens page 9, which is also where Button9, Button10 and Button11 below
            ' return to.
            Case "Label10" : Ap_Help(9)
            Case "Label12" : Ap_Help(13)
            Case "Label17" : Ap_Help(14)
            Case "Label20" : Ap_Help(15)
            Case "Label21" : Ap_Help(16)
            Case "Label22" : Ap_Help(17)
            Case "Label45" : Ap_Help(8)
            Case "Label57" : Ap_Help(10)
            Case "Label60" : Ap_Help(11)
            Case "Label61" : Ap_Help(12)
        End Select
    End Sub

    ''' <summary>
    ''' Back buttons share one handler and, as with Links_Click, are matched by Name; a button
    ''' listed in Handles without a matching Case does nothing when clicked.
    ''' </summary>
    Private Sub Voltar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, _
        Button13.Click, Button14.Click, Button15.Click, Button16.Click, Button17.Click
        Select Case CType(sender, Button).Name
            ' Several buttons can share one target because their topics branch from the same
            ' parent page; Button8 and Button12 both return to page 4.
            Case "Button8", "Button12" : Ap_Help(4)
            Case "Button7" : Ap_Help(7)
            Case "Button9", "Button10", "Button11" : Ap_Help(9)
            Case "Button13" : Ap_Help(2)
            ' Four topics reached from page 3 send their back buttons there.
            Case "Button6", "Button14", "Button15", "Button16" : Ap_Help(3)
            ' Button17 returns to page 1, not to page 18, the start page shown on load.
            Case "Button17" : Ap_Help(1)
        End Select
    End Sub

End Class
