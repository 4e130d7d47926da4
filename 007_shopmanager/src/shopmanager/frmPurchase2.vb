' Second step of a purchase wizard: the user picks a supplier, whose name is looked up as the code
' changes, and the total from frmPurchase1 is handed on to frmPurchase3. The steps reach each
' other through default form instances, which lets later forms read these controls.
Namespace ShopManager
Public Class frmPurchase2

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
        frmPurchase1.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        frmSupplierQuery.ShowDialog()
        frmSupplierQuery.Dispose()
    End Sub

    Private Sub SupCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SupCode.TextChanged
        Dim s As New CSupplier
        ' SupName is filled only when the supplier loads, so an empty name marks an unknown code,
        ' which Button3 rejects.
        If s.Load(SupCode.Text) Then
            SupName.Text = s("SupName")
        Else
            SupName.Text = ""
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If SupName.Text = "" Then
            MsgBox("请指定供应商")
            SupCode.Focus()
            Return
        End If
        frmPurchase3.TextBox1.Text = frmPurchase1.txtAmount.Text
        ' TextBox2 starts out equal to the full amount and is the value frmPurchase3 parses as the
        ' payment.
        frmPurchase3.TextBox2.Text = frmPurchase3.TextBox1.Text
        ' The form is hidden rather than closed so that frmPurchase3 can still read SupCode.Text.
        Me.Hide()
        frmPurchase3.ShowDialog()
    End Sub

    Private Sub frmPurchase2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the text fires SupCode_TextChanged, so code "000" is looked up on load.
        SupCode.Text = "000"
    End Sub
End Class
End Namespace
