Imports System.Windows.Forms

Public Class frmPassword

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' show as part of setting only not for open
        If TextBox2.Visible Then

            ' An empty first entry is refused even when both match, and gets the mismatch
            ' warning.
            If TextBox1.Text <> String.Empty AndAlso TextBox1.Text = TextBox2.Text Then

                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()

            Else

                MessageBox.Show(Me, "Password and confirmation do not match", My.Application.Info.ProductName, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                ' Keep the dialog open so the entries can be corrected.
                Return

            End If

        Else

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub frmPassword_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        TextBox1.UseSystemPasswordChar = True
        TextBox2.UseSystemPasswordChar = True

        ' Hidden confirmation box means entering an existing password, so the form shrinks by
        ' the label and box heights, 13 + 20 = 33 pixels at design size.
        If TextBox2.Visible = False Then

            ' shrink size of form if used for password entry
            Me.Height = Me.Height - (Label2.Height + TextBox2.Height)
            Label2.Visible = False

        End If

    End Sub


End Class
