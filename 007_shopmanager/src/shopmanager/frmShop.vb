' Acts as the shop application's main window. On load it creates the shop and employee objects,
' opens the shop and shows the shop name in the title bar. Once the window is visible it asks for
' an employee login. Buttons open query and report windows without blocking, and menu items open
' settings and about dialogs modally. The shop opened on load is closed when the window closes.
Namespace ShopManager
Public Class frmShop

    Private Sub frmShop_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Shop.Close()
    End Sub

    Private Sub frmShop_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shop is assigned before Open is tried, so the FormClosed handler still has an object to
        ' close when opening fails and Close is called below.
        Shop = New CShop
        Employee = New CEmployee
        If (Shop.Open) Then
            ' The title is read from the ShopName entry of the shop's Info, only after Open
            ' succeeds.
            Me.Text = Shop.Info.Item("ShopName").ToString
        Else
            MsgBox("店铺初始化错误！")
            Close()
        End If
    End Sub


    Private Sub frmShop_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' 0 is FormWindowState.Normal, so maximized or minimized windows keep their size. A normal
        ' window is pinned as a 130-pixel strip across the top of the working area.
        If (WindowState = 0) Then
            Me.Top = 0
            Me.Left = 0
            Me.Width = My.Computer.Screen.WorkingArea.Width
            Me.Height = 130
            With PictureBox1
                ' Right-aligns the picture box with a 15-pixel margin. For example, a 1920-pixel
                ' working area and a 100-pixel box give Left = 1920 - 100 - 15 = 1805.
                .Left = Me.Width - .Width - 15
            End With
        End If
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Close()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (My.Computer.Network.IsAvailable) Then
            System.Diagnostics.Process.Start("http://www.shopvendor.example")
        Else
            MsgBox("请检查您的电脑是否已正确连接到互联网")
        End If
    End Sub

    Private Sub frmShop_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The login dialog runs modally only after the main window is shown. Disposing it lets its
        ' default instance be recreated fresh the next time it is used.
        frmEmployeeLogin.ShowDialog()
        frmEmployeeLogin.Dispose()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        PririNia.CL.GoMyHome()
    End Sub

    Private Sub 访问我们的网站ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PririNia.CL.GoMyHome()
    End Sub

    Private Sub 访问我们的网站ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PririNia.CL.GoMyHome()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Show keeps each query window modeless on its default instance, so repeated clicks do not
        ' create a second window.
        frmMerchandiseQuery.Show()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        frmSupplierQuery.Show()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        frmCustomerQuery.Show()
    End Sub

    Private Sub 店铺名称ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 店铺名称ToolStripMenuItem.Click
        ' Settings dialogs follow the same modal show-then-dispose pattern as the login dialog.
        frmShopName.ShowDialog()
        frmShopName.Dispose()
    End Sub

    Private Sub 登录密码ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 登录密码ToolStripMenuItem.Click
        frmEmployeePassword.ShowDialog()
        frmEmployeePassword.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        frmPurchaseQuery.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        frmPayQuery.Show()
    End Sub

    Private Sub 关于ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于ToolStripMenuItem.Click
        frmAbout.ShowDialog()
        frmAbout.Dispose()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        frmReceiptQuery.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmSellQuery.Show()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        frmFinanceGain.Show()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        frmMerchandiseStock.Show()
    End Sub
End Class
End Namespace
