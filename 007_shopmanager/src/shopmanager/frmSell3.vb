Namespace ShopManager
Public Class frmSell3

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
        frmSell2.Show()
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' What the customer hands over beyond the total is change; the rest is the amount received.
        ' Example: a total of 37.50 paid with 50 gives 12.50 change and 37.50 received.
        Dim amount, paid As Decimal
        If Decimal.TryParse(TextBox1.Text, amount) And Decimal.TryParse(TextBox2.Text, paid) Then
            TextBox3.Text = Math.Max(paid - amount, 0).ToString("0.00")
            TextBox4.Text = Math.Min(paid, amount).ToString("0.00")
        Else
            TextBox3.Text = ""
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim sr As Decimal
        If Not Decimal.TryParse(TextBox4.Text, sr) Then
            MsgBox("实际收款金额应该是一个大于或等于0的数值")
            TextBox4.Focus()
            Return
        End If
        If sr < 0 Then
            MsgBox("实际收款金额应该是一个大于或等于0的数值")
            TextBox4.Focus()
            Return
        End If

        ' Items are recorded before the receipt. The first failing row stops here and no receipt
        ' is recorded.
        With frmSell1.DataGridView1

            Dim last = .Rows.Count - 1
            For i = 0 To last
                If Not MShop.Employee.Sell( _
                        frmSell2.CusCode.Text, _
                        .Rows(i).Cells(0).Value.ToString, _
                        CDec(.Rows(i).Cells(2).Value), _
                        CDec(.Rows(i).Cells(3).Value)) _
                Then
                    PririNia.CErr.Unknow()
                    Return
                End If
            Next

        End With

        If Not MShop.Employee.Receipt(frmSell2.CusCode.Text, sr, "收取货款") Then
            PririNia.CErr.Unknow()
            Return
        End If

        ' The list is refreshed before showing so it includes the new sale.
        frmSellQuery.DoFind()

        MsgBox("销售记录已成功创建")
        Me.Close()
        ' The earlier steps close only now because the code above reads their controls.
        frmSell2.Close()
        frmSell1.Close()

        frmSellQuery.Show()
    End Sub
End Class
End Namespace
