' Password dialog that runs in two modes, chosen by whether the confirmation box is visible when
' the form loads. In confirm mode, OK closes only when both entries match and are non-empty;
' otherwise OK accepts any entry.
Imports System.Windows.Forms

Public Class frmPassword

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' show as part of setting only not for open
        If txtConfirmPassword.Visible Then

            ' An empty password fails here too, and gets the same mismatch warning while the
            ' dialog stays open.
            If txtPassword.Text <> String.Empty AndAlso txtPassword.Text = txtConfirmPassword.Text Then

                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()

            Else

                MessageBox.Show(Me, "Password and confirmation do not match", My.Application.Info.ProductName, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                Return

            End If

        Else

            ' Open mode checks nothing, so an empty password is accepted.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub frmPassword_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        txtPassword.UseSystemPasswordChar = True
        txtConfirmPassword.UseSystemPasswordChar = True

        ' The mode is read at load, so callers must hide the confirmation box before showing the
        ' form.
        If txtConfirmPassword.Visible = False Then

            ' shrink size of form if used for password entry
            Me.Height = Me.Height - (Label2.Height + txtConfirmPassword.Height)
            Label2.Visible = False

        End If

    End Sub


End Class
