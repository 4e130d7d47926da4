' Shows stock for one merchandise code as the user types it: the name, total purchased, total sold
' and their difference, or a blank name and zeros when the code does not load.
Namespace ShopManager
Public Class frmMerchandiseStock

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub MerCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MerCode.TextChanged
        Dim rc As New CMerchandise
        ' This runs on every keystroke, so a partly typed code usually takes the Else branch.
        If rc.Load(MerCode.Text) Then
            MerName.Text = rc.Item("MerName").ToString
            txtPurchaseSum.Text = CMerchandise.GetPurchaseSum(MerCode.Text)
            txtSellSum.Text = CMerchandise.GetSellSum(MerCode.Text)
            ' Stock is purchases minus sales, parsed back from the two text boxes, e.g. 120 - 45
            ' gives 75.
            txtStock.Text = Decimal.Parse(txtPurchaseSum.Text) - Decimal.Parse(txtSellSum.Text)
        Else
            MerName.Text = ""
            txtPurchaseSum.Text = "0"
            txtSellSum.Text = "0"
            txtStock.Text = "0"
        End If
        rc = Nothing
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmMerchandiseStockAll.ShowDialog()
        ' Disposing the default instance makes the next ShowDialog build a fresh form, whose Load
        ' runs DoCalc again.
        frmMerchandiseStockAll.Dispose()
    End Sub
End Class
End Namespace
