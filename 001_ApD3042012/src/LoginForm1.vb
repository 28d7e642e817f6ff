''' <summary>
''' Checks the typed name and password against each row of Form1.Data_Users, passing the N and S
''' columns through Form1.Crypt before comparing. On the first match it stores that row's P value,
''' the name and the login time on Form1, then closes.
''' </summary>
Public Class LoginForm1

    ' N and S of Form1.Data_Users are stored through Form1.Crypt; P holds the permissions.
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        If UsernameTextBox.Text <> "" And PasswordTextBox.Text <> "" Then
            For Each User As DataRow In Form1.Data_Users.Rows
                If Form1.Crypt(User("N")) = UsernameTextBox.Text And Form1.Crypt(User("S")) = PasswordTextBox.Text Then
                    With Form1
                        .log_Ok = User("P")
                        .Log_User = UsernameTextBox.Text
                        .Log_Date = Format(Date.Now, "dd/MM/yy HH:mm:ss")
                        .ToolStripStatusLog.Text = .Log_User
                    End With
                    Me.Close()
                    Exit Sub
                End If
            Next
        End If
        ' Reached when a field is empty or no row matches, since a match leaves the Sub first.
        MsgBox("Usuário ou senha inválidos!", MsgBoxStyle.Critical)
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears both boxes each time the form is shown or hidden, so a reopened form never shows the
    ''' last credentials.
    ''' </summary>
    Private Sub LoginForm1_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        UsernameTextBox.Text = ""
        PasswordTextBox.Text = ""
    End Sub

End Class
