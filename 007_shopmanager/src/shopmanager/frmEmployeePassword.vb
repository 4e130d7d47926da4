Namespace ShopManager
Public Class frmEmployeePassword

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' SetPassword throws with the message to show when the old password is wrong or the
            ' two new ones differ.
            If MShop.Employee.SetPassword(TextBox1.Text, TextBox2.Text, TextBox3.Text) Then
                MsgBox("登录密码已成功修改")
                Me.Close()
            Else
                PririNia.CErr.Unknow()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
End Namespace
