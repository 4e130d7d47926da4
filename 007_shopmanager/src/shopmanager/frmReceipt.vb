Namespace ShopManager
Public Class frmReceipt

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each keystroke in the code reloads the customer, and the name box shows the match or is
    ''' emptied; Button1_Click relies on this to tell whether a customer is chosen.
    ''' </summary>
    Private Sub CusCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CusCode.TextChanged
        Dim cus As New CCustomer
        If cus.Load(Me.CusCode.Text) Then
            Me.CusName.Text = cus.Item("CusName").ToString
        Else
            Me.CusName.Text = ""
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim r As Decimal
        ' CusName is read-only and cleared whenever the code fails to load, so an empty name means
        ' no valid customer is selected.
        If Me.CusName.Text = "" Then
            MsgBox("请指定顾客")
            Me.CusCode.Focus()
            Exit Sub
        ElseIf Not Decimal.TryParse(Me.RecAmount.Text, r) Then
            MsgBox("收款金额应该是大于0的数值")
            Me.RecAmount.Focus()
            Exit Sub
        End If
        If r <= 0 Then
            MsgBox("收款金额应该是大于0的数值")
            Me.RecAmount.Focus()
            Exit Sub
        End If
        If MShop.Employee.Receipt(Me.CusCode.Text, r, Trim(Me.RecDesc.Text)) Then
            ' The query list is refreshed before this form closes, but the new receipt shows there
            ' only if it fits that form's current search text and date range.
            frmReceiptQuery.DoFind()
            MsgBox("收款记录已成功保存")
            Me.Close()
        Else
            PririNia.CErr.Unknow()
        End If
    End Sub
End Class
End Namespace
