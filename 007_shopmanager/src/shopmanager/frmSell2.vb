' Second step of a sale: the form chooses a customer by code, shows the name when that code loads,
' then copies the sale amount from frmSell1 into frmSell3 and opens it modally.
Imports ShopManager.PririNia
Imports ShopManager.PririNia.DataX

Namespace ShopManager
Public Class frmSell2
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Disposing after the dialog closes means the next access creates a fresh default
        ' instance.
        frmCustomerQuery.ShowDialog()
        frmCustomerQuery.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
        frmSell1.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' CusName is cleared whenever the code fails to load, so this blocks going on without a
        ' matched customer.
        If CusName.Text = "" Then
            MsgBox("请指定顾客")
            CusCode.Focus()
        Else
            frmSell3.TextBox1.Text = frmSell1.txtAmount.Text
            frmSell3.TextBox2.Text = frmSell3.TextBox1.Text
            ' frmSell3 starts with the amount in three boxes and zero in this one.
            frmSell3.TextBox3.Text = "0"
            frmSell3.TextBox4.Text = frmSell3.TextBox1.Text
            Me.Hide()
            frmSell3.ShowDialog()
        End If
    End Sub

    Private Sub CusCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CusCode.TextChanged
        Dim cus As New CCustomer
        ' Runs on every keystroke.
        If cus.Load(CusCode.Text) Then
            CusName.Text = cus("CusName").ToString
        Else
            CusName.Text = ""
        End If
    End Sub

    Private Sub frmSell2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the text fires CusCode_TextChanged, so this default code is looked up at once.
        CusCode.Text = "00"
    End Sub
End Class
End Namespace
