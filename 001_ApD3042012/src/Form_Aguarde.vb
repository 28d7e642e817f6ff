''' <summary>
''' Stays open for Form1.Tempo_Form_Aguarde milliseconds while the central answers.
''' </summary>
Public Class Form_Aguarde

    Private Sub Form_Aguarde_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            Timer1.Interval = Form1.Tempo_Form_Aguarde
            Timer1.Start()
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Me.Close()
    End Sub

End Class
