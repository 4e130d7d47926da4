Namespace ShopManager
Public Class frmEmployeeLogin

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Login keeps the employee's record, whose EmpCode every purchase, sale, receipt and
        ' payment records.
        If MShop.Employee.Login(Trim(EmpCode.Text), EmpPwd.Text) Then
            Me.Close()
        Else
            MsgBox("员工代码或登录密码错误")
            EmpPwd.Focus()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub frmEmployeeLogin_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closed without a login, the program ends.
        If IsNothing(MShop.Employee("EmpCode")) Then MShop.Shop.Close()
    End Sub
End Class
End Namespace
