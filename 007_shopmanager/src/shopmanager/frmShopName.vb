' Edits the shop name stored under the "ShopName" key of MShop.Shop.Info: loading shows the
' current value, and saving writes back the trimmed text, persists it and retitles frmShop.
Namespace ShopManager
Public Class frmShopName

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub frmShopName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TextBox1.Text = MShop.Shop.Info.Item("ShopName").ToString
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim shopname As String = Trim(Me.TextBox1.Text)

        ' Input made only of spaces trims to empty, so it is rejected like a blank entry.
        If shopname = "" Then
            MsgBox("请输入您的店铺名称")
        Else
            Try
                MShop.Shop.Info("ShopName") = shopname
                ' If Save returns False, the form stays open and no message is shown.
                If MShop.Shop.Info.Save = True Then
                    frmShop.Text = shopname
                    MsgBox("店铺名称已成功保存")
                    Me.Close()
                End If
            Catch ex As Exception
                PririNia.CErr.Unknow()
            End Try
        End If

    End Sub
End Class
End Namespace
