Imports ShopManager

Namespace VbData

    ' The jobs of the login, password, about, customer, sale and receipt forms, through their own buttons on the
    ' program's default instances; the data file, message boxes and dialogs as in DataJobsTests (module Data).
    Public Class FormJobsTests
        ''' <summary>
        ''' Besides a fresh file and login, each test gets customers c1 and c2 and goods m1 at
        ''' 12.50.
        ''' </summary>
        Public Sub New()
            Fresh()
            For Each c In {"c1", "c2"}
                Dim cus As New CCustomer
                cus("CusCode") = c : cus("CusName") = "顾客" & c : cus("CusDesc") = ""
                Assert.True(cus.Save)
            Next
            AddMerchandise("m1", "12.50")
        End Sub

        <Fact>
        Public Sub Login_RefusesAWrongPasswordAndLetsTheEmployeeIn()
            ' Logging out first leaves EmpCode as Nothing, so the test can see that only the right
            ' password sets it.
            MShop.Employee.Logout()
            Renew("frmEmployeeLogin")
            Dim f = My.Forms.frmEmployeeLogin
            f.Show()
            f.EmpCode.Text = "001" : f.EmpPwd.Text = "bad"
            ' A wrong password keeps the form visible with nobody logged in. The right one shows
            ' no message and hides the form.
            Assert.Equal({"员工代码或登录密码错误"}, Said(AddressOf f.Button1.PerformClick))
            Assert.True(f.Visible)
            Assert.Null(MShop.Employee("EmpCode"))
            f.EmpPwd.Text = "123456"
            Assert.Empty(Said(AddressOf f.Button1.PerformClick))
            Assert.False(f.Visible)
            Assert.Equal("001", MShop.Employee("EmpCode"))
        End Sub

        <Fact>
        Public Sub Password_RefusesAWrongOldPasswordAndChangesIt()
            Renew("frmEmployeePassword")
            Dim f = My.Forms.frmEmployeePassword
            f.Show()
            ' The new password is typed twice, but the old one is wrong, so the change is refused.
            f.TextBox1.Text = "bad" : f.TextBox2.Text = "new" : f.TextBox3.Text = "new"
            Assert.Equal({"旧的密码输入错误"}, Said(AddressOf f.Button1.PerformClick))
            f.TextBox1.Text = "123456"
            Assert.Equal({"登录密码已成功修改"}, Said(AddressOf f.Button1.PerformClick))
            ' Fresh CEmployee objects check the password stored in the file.
            Assert.False(New CEmployee().Login("001", "123456"))
            Assert.True(New CEmployee().Login("001", "new"))
        End Sub

        <Fact>
        Public Sub About_ShowsTheProgramsNameAndVersion()
            Renew("frmAbout")
            Dim f = My.Forms.frmAbout
            f.Show()
            Assert.Equal("ShopManager", f.Label1.Text)
            ' The version label is built from the program assembly's version.
            Assert.Equal("版本 " & GetType(frmAbout).Assembly.GetName.Version.ToString, f.Label2.Text)

            ' With no opener on the PATH, the vendor link says it can't open the page and the program goes on.
            Dim path = Environment.GetEnvironmentVariable("PATH")
            ' PATH is replaced by the temp folder alone. The opener script written by
            ' DataJobsTests lives in a subfolder of it, so no opener is found.
            Environment.SetEnvironmentVariable("PATH", IO.Path.GetTempPath)
            Try
                ' Invoking OnLinkClicked with the label's first link raises LinkClicked, and the
                ' message quotes the address.
                Dim click = GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Assert.Equal({"无法打开网页 http://www.shopvendor.example"},
                             Said(Sub() click.Invoke(f.LinkLabel1, {New LinkLabelLinkClickedEventArgs(f.LinkLabel1.Links(0))})))
            Finally
                Environment.SetEnvironmentVariable("PATH", path)
            End Try
            ' The close button hides the form.
            f.Button1.PerformClick()
            Assert.False(f.Visible)
        End Sub

        <Fact>
        Public Sub Customers_AreFoundAndOnlyUnusedOnesDeleted()
            ' A sale to c1 gives it a transaction, which makes it undeletable.
            Assert.True(MShop.Employee.Sell("c1", "m1", 12.5D, 1D))
            Renew("frmCustomerQuery")
            Dim f = My.Forms.frmCustomerQuery
            ' The text is set before Show, so the list filled on opening already holds both
            ' customers matching "c".
            f.TextBox1.Text = "c"
            f.Show()
            Assert.Equal({"c1", "c2"}, Column(f.DataGridView1, 0))
            Assert.Equal("顾客名称", f.DataGridView1.Columns(1).HeaderText)

            ' Delete works on the current row, so the row is picked first.
            SelectRow(f.DataGridView1, "c1")
            Assert.Equal({"此顾客已有交易记录，不能删除了！"}, Said(AddressOf f.Button4.PerformClick))
            Assert.True(New CCustomer().PkExists("c1"))

            SelectRow(f.DataGridView1, "c2")
            ' After deleting c2, the grid is refreshed.
            Assert.Equal({"您真的要删除此顾客信息吗？", "顾客信息已删除"}, Said(AddressOf f.Button4.PerformClick))
            Assert.False(New CCustomer().PkExists("c2"))
            Assert.Equal({"c1"}, Column(f.DataGridView1, 0))

            ' The add form, shown modally and closed, is disposed at once rather than left to the finalizer.
            Dim editor = My.Forms.frmCustomer
            ' The handler closes the add form as soon as it appears, so that Button2 returns.
            AddHandler editor.Shown, Sub() editor.Close()
            f.Button2.PerformClick()
            Assert.True(editor.IsDisposed)
            f.Close()
        End Sub

        <Fact>
        Public Sub Sale_ThroughTheWizardRecordsSalesAndTheReceipt()
            Renew("frmSell1", "frmSell2", "frmSell3", "frmSellQuery", "frmReceipt")
            Dim s1 = My.Forms.frmSell1, s2 = My.Forms.frmSell2, s3 = My.Forms.frmSell3
            Dim change As String = Nothing, kept As String = Nothing, owed As String = Nothing
            ' The second step moves straight on. In the third, tendering 50 for 3 × 12.50 = 37.50
            ' shows 12.50 change and 37.50 kept; then 30 is tendered and saved.
            AddHandler s2.Shown, Sub() s2.Button3.PerformClick()
            AddHandler s3.Shown, Sub()
                                     s3.TextBox2.Text = "50"
                                     change = s3.TextBox3.Text : kept = s3.TextBox4.Text
                                     s3.TextBox2.Text = "30"
                                     s3.Button2.PerformClick()
                                 End Sub
            s1.Show()
            s1.MerCode.Text = "m1" : s1.SelNumber.Text = "3"
            s1.Button1.PerformClick()
            Assert.Equal({"销售记录已成功创建"}, Said(AddressOf s1.Button3.PerformClick))

            Assert.Equal({"12.50", "37.50"}, {change, kept})
            ' The sale is recorded for customer 00, which the test never chose: 37.50 sold and 30
            ' received.
            Assert.Equal(37.5D, CCustomer.GetSoldAmount("00"))
            Assert.Equal(30D, CCustomer.GetReceiptedAmount("00"))
            Dim q = My.Forms.frmSellQuery
            ' The wizard leaves the sale list open.
            Assert.True(q.Visible)
            Assert.Equal({"00"}, Column(q.DataGridView1, 1))

            ' Receiving payment for the row's customer offers what is still owed.
            Dim r = My.Forms.frmReceipt
            ' Opened from the sale list, the receipt form offers 37.50 − 30 = 7.50 still owed; its
            ' messages are not checked.
            AddHandler r.Shown, Sub()
                                    owed = r.RecAmount.Text
                                    r.Button2.PerformClick()
                                End Sub
            Said(AddressOf q.Button5.PerformClick)
            Assert.Equal("7.50", owed)
            q.Close()
        End Sub

        <Fact>
        Public Sub Receipts_AreAddedFoundAndDeleted_NonPositiveAmountsRefused()
            Renew("frmReceiptQuery", "frmReceipt")
            Dim q = My.Forms.frmReceiptQuery, r = My.Forms.frmReceipt
            AddHandler r.Shown, Sub()
                                    ' An amount of 0 is refused, and 20 is then saved and listed
                                    ' under c1 in column 1.
                                    r.CusCode.Text = "c1" : r.RecAmount.Text = "0"
                                    r.Button1.PerformClick()
                                    r.RecAmount.Text = "20"
                                    r.Button1.PerformClick()
                                End Sub
            q.Show()
            Assert.Equal(0, q.DataGridView1.Rows.Count)
            Assert.Equal({"收款金额应该是大于0的数值", "收款记录已成功保存"}, Said(AddressOf q.Button2.PerformClick))
            Assert.Equal(20D, CCustomer.GetReceiptedAmount("c1"))
            Assert.Equal({"c1"}, Column(q.DataGridView1, 1))

            ' The current row is set before deleting, and the receipt total drops back to 0.
            q.DataGridView1.CurrentCell = q.DataGridView1.Rows(0).Cells(0)
            Assert.Equal({"真的要删除这条收款记录吗？", "收款记录已成功删除"}, Said(AddressOf q.Button3.PerformClick))
            Assert.Equal(0D, CCustomer.GetReceiptedAmount("c1"))
            q.Close()
        End Sub
    End Class
End Namespace
