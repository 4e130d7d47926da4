' Final wizard step: checks the paid amount, records each grid row from frmPurchase1 as a purchase
' from the supplier in frmPurchase2, then records one payment. After that it refreshes the
' purchase query and closes all three steps. A failure partway returns without undoing the rows
' already recorded.
Namespace ShopManager
Public Class frmPurchase3

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
        frmPurchase2.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim sp As Decimal
        If Not Decimal.TryParse(TextBox2.Text, sp) Then
            MsgBox("实际支付金额应该是一个大于或等于0的数值")
            TextBox2.Focus()
            Return
        End If
        ' TryParse rejects text that is not a number, and this check rejects negatives, so 0
        ' passes.
        If sp < 0 Then
            MsgBox("实际支付金额应该是一个大于或等于0的数值")
            TextBox2.Focus()
            Return
        End If

        With frmPurchase1.DataGridView1

            ' Cells 0, 2 and 3 of each row feed Purchase, and a failure on row i leaves the
            ' earlier rows recorded.
            Dim last = .Rows.Count - 1
            For i = 0 To last
                If Not MShop.Employee.Purchase( _
                        frmPurchase2.SupCode.Text, _
                        .Rows(i).Cells(0).Value.ToString, _
                        CDec(.Rows(i).Cells(2).Value), _
                        CDec(.Rows(i).Cells(3).Value)) _
                Then
                    PririNia.CErr.Unknow()
                    Return
                End If
            Next


        End With

        ' The payment is posted only after every row succeeds.
        If Not MShop.Employee.Pay(frmPurchase2.SupCode.Text, sp, "支付货款") Then
            PririNia.CErr.Unknow()
            Return
        End If

        frmPurchaseQuery.DoFind()

        MsgBox("进货批次已成功创建")
        Me.Close()
        ' frmPurchase2 was only hidden, so it is closed here along with frmPurchase1.
        frmPurchase2.Close()
        frmPurchase1.Close()

        frmPurchaseQuery.Show()
    End Sub
End Class
End Namespace
