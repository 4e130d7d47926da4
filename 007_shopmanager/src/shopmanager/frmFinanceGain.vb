' Loads purchase, payment, sale and receipt totals from CFinance into text boxes and shows the
' gain as receipts minus payments; this runs on form load and again on each Button1 click.
Namespace ShopManager
Public Class frmFinanceGain
    Private Sub DoCalc()
        Try
            ' Purchase and sold amounts are only displayed; the gain uses just the receipted and
            ' paid amounts.
            Dim mPurchaseAmount As Decimal = CFinance.GetPurchaseAmount()
            Dim mPaidAmount As Decimal = CFinance.GetPayAmount()
            Dim mSoldAmount As Decimal = CFinance.GetSellAmount()
            Dim mReceiptedAmount As Decimal = CFinance.GetReceiptAmount()
            txtPurchaseAmount.Text = mPurchaseAmount.ToString
            txtPaidAmount.Text = mPaidAmount.ToString
            txtSoldAmount.Text = mSoldAmount.ToString
            txtReceiptedAmount.Text = mReceiptedAmount.ToString
            ' For example, receipts of 1200.50 and payments of 1500 give -299.50, which turns the
            ' box pink; zero or more stays white.
            Dim mGain As Decimal = CDec((mReceiptedAmount - mPaidAmount).ToString)
            txtGain.Text = mGain.ToString
            If mGain < 0 Then
                txtGain.BackColor = Color.LightPink
            Else
                txtGain.BackColor = Color.White
            End If
        Catch ex As Exception
            ' Any exception from the CFinance calls or conversion sets every box to 0.00, while
            ' txtGain keeps the colour set by the last successful calculation.
            txtPurchaseAmount.Text = "0.00"
            txtPaidAmount.Text = "0.00"
            txtSoldAmount.Text = "0.00"
            txtReceiptedAmount.Text = "0.00"
            txtGain.Text = "0.00"
        End Try

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DoCalc()
    End Sub

    Private Sub frmFinanceGain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        DoCalc()
    End Sub
End Class
End Namespace
