''' <summary>
''' The program's one input box. It reads dialogtitle, dialogcaption, dialogtext and
''' dialogpassword (1 masks the entry), and gives back dialogtext, with dialogcancelled = 1 on Cancel or any close but OK.
''' </summary>
Public Class Dialog1

    Private Sub Dialog1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = dialogtitle
        Label1.Text = dialogcaption
        TextBox1.Text = dialogtext
        TextBox1.UseSystemPasswordChar = (dialogpassword = 1)
        TextBox1.SelectAll()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        dialogtext = TextBox1.Text
        dialogcancelled = 0
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        dialogcancelled = 1
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialog1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult <> System.Windows.Forms.DialogResult.OK Then dialogcancelled = 1
    End Sub

End Class
