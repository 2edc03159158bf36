''' <summary>
''' Asks for the password from Settings.ini ([General] Password, empty when none is set) before
''' the body part choice opens.
''' </summary>
Public Class frmLogin

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If txtPassword.Text.ToString = IniLesen(sAppData & "\Settings.ini", "General", "Password", "", 1024) Then

            Me.Hide()

            Using frmChoice As New frmBodyparts
                frmChoice.ShowDialog()
            End Using

            Me.Close()

        Else

            MessageBox.Show("Das Passwort ist falsch.", "Hinweis")

        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' The dialog is hidden, not disposed, when it closes. Emptying the box makes the next opening
    ''' ask again.
    ''' </summary>
    Private Sub frmLogin_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        txtPassword.Clear()

    End Sub

End Class
