Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    Friend Sub enablekiosk()
    End Sub

    Friend Sub disablekiosk()
    End Sub

    Friend Sub ButtonItem116_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem116.Click
    End Sub

End Class
