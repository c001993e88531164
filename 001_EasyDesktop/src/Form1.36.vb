Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    Friend Sub ButtonItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem22.Click
    End Sub

End Class
