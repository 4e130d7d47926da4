' Records a payment to a supplier: typing a code looks up the supplier's name, and saving checks
' for a known supplier and a positive amount before calling MShop.Employee.Pay.
Namespace ShopManager
Public Class frmPay

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub SupCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupCode.TextChanged
        Dim ds As New CSupplier
        ' An empty SupName marks the code as unknown, and Button1_Click checks for that before
        ' saving.
        If ds.Load(Me.SupCode.Text) Then
            Me.SupName.Text = ds.Item("SupName").ToString
        Else
            Me.SupName.Text = ""
        End If
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim r As Decimal
        If Me.SupName.Text = "" Then
            MsgBox("请指定供应商")
            Me.SupCode.Focus()
            Exit Sub
        ElseIf Not Decimal.TryParse(Me.PayAmount.Text, r) Then
            MsgBox("支付金额应该是大于0的数值")
            Me.PayAmount.Focus()
            Exit Sub
        End If
        ' TryParse accepts zero and negative numbers, so this separate check rejects amounts such
        ' as 0 or -5.
        If r <= 0 Then
            MsgBox("支付金额应该是大于0的数值")
            Me.PayAmount.Focus()
            Exit Sub
        End If
        ' frmPayQuery.DoFind runs and the form closes only when Pay returns True; otherwise the
        ' form stays open with its input intact.
        If MShop.Employee.Pay(Me.SupCode.Text, r, Trim(Me.PayDesc.Text)) Then
            frmPayQuery.DoFind()
            MsgBox("支付记录已成功保存")
            Me.Close()
        Else
            PririNia.CErr.Unknow()
        End If
    End Sub
End Class
End Namespace
