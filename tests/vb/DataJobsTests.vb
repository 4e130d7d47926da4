Imports System.Reflection
Imports ShopManager
Imports ShopManager.PririNia

Namespace VbData

    Friend Module Data
        ' A data file made fresh from the shipped script where the program looks for it (CL.GetAppPath), the shop open and
        ' employee 001 (password 123456) logged in, as frmShop and frmEmployeeLogin do.
        Friend Sub Fresh()
            ' The file name is appended directly, so the path from CL.GetAppPath must already end
            ' with a directory separator.
            Dim mdb As String = CL.GetAppPath & "ShopManager.mdb"
            ' File.Delete does nothing when the file is absent. Deleting first means the script
            ' builds every table from nothing, instead of running over what an earlier test left.
            IO.File.Delete(mdb)
            ' UseShellExecute False starts sqlite3 straight from the PATH. The -bail option stops
            ' at the first failing statement, so a broken script gives a nonzero exit code, and
            ' .read runs the shipped script into the new file.
            Using p = Process.Start(New ProcessStartInfo("sqlite3", "-bail """ & mdb & """ "".read '" & CL.GetAppPath & "ShopManager.sql'""") With {.UseShellExecute = False})
                ' ExitCode can only be read once the process has exited, and the shop must not
                ' open the file while sqlite3 is still writing it.
                p.WaitForExit()
                Assert.Equal(0, p.ExitCode)
            End Using
            ' A new CShop and a new CEmployee replace whatever the previous test left in the
            ' shared MShop fields. Both calls must report success, or the test stops here.
            MShop.Shop = New CShop
            Assert.True(MShop.Shop.Open)
            MShop.Employee = New CEmployee
            Assert.True(MShop.Employee.Login("001", "123456"))
        End Sub

        ''' <summary>
        ''' Saves goods with the given code, a name made from that code, and the price as text, the
        ''' way the merchandise form passes it. The test fails if Save reports failure.
        ''' </summary>
        Friend Sub AddMerchandise(ByVal code As String, ByVal price As String)
            Dim m As New CMerchandise
            m("MerCode") = code : m("MerName") = "商品" & code : m("MerPrice") = price
            Assert.True(m.Save)
        End Sub

        ' Fresh default instances of the named forms, so that their Load and Shown run again.
        Friend Sub Renew(ByVal ParamArray names() As String)
            ' Setting a My.Forms property to Nothing disposes the current default instance, and
            ' the next read creates a new one. The name must match a property exactly, or
            ' GetProperty returns Nothing and the call throws.
            For Each n In names
                My.Forms.GetType.GetProperty(n).SetValue(My.Forms, Nothing)
            Next
        End Sub

        ' Runs act while a timer answers every message box Yes; returns what they said.
        Friend Function Said(ByVal act As Action) As String()
            Dim texts As New List(Of String)
            ' A Windows Forms timer ticks on the UI thread, and a modal message box runs its own
            ' message loop. So the ticks still arrive while act is blocked inside the box.
            Using t As New Timer With {.Interval = 20}
                AddHandler t.Tick, Sub()
                                       ' The open forms are copied first, because answering a box
                                       ' closes it, which would otherwise change the collection
                                       ' being walked.
                                       For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                                           ' Only modal forms from the Windows Forms assembly
                                           ' count, so the program's own modal dialogs are left to
                                           ' the tests' Shown handlers. A box already answered no
                                           ' longer has DialogResult None, so it is not read
                                           ' twice.
                                           If f.Modal AndAlso f.GetType.Assembly Is GetType(Form).Assembly AndAlso f.DialogResult = DialogResult.None Then
                                               ' Mono's message box keeps its text in this field.
                                               texts.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                               ' Setting DialogResult on a modal form closes it and
                                               ' returns that value to the caller, so Yes confirms
                                               ' every delete question. The texts keep the order in
                                               ' which the boxes appeared.
                                               f.DialogResult = DialogResult.Yes
                                           End If
                                       Next
                                   End Sub
                ' The timer starts before act, so boxes shown by act are caught. The Using block
                ' disposes it once act returns, so no later box is answered.
                t.Start()
                act()
            End Using
            Return texts.ToArray
        End Function

        ''' <summary>
        ''' Makes current the row whose first cell equals the text. With several matches the last
        ''' one wins, and with none the current cell stays as it was.
        ''' </summary>
        Friend Sub SelectRow(ByVal grid As DataGridView, ByVal firstCell As String)
            For Each r As DataGridViewRow In grid.Rows
                If CStr(r.Cells(0).Value) = firstCell Then grid.CurrentCell = r.Cells(0)
            Next
        End Sub

        ''' <summary>
        ''' Returns cell i of each row as text, in display order; an empty cell becomes Nothing.
        ''' </summary>
        Friend Function Column(ByVal grid As DataGridView, ByVal i As Integer) As String()
            Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(i).Value)).ToArray
        End Function
    End Module

    ' The jobs of frmShop and the merchandise, supplier, purchase, payment, stock and profit forms, through their own code
    ' on the program's default instances and a data file made from the shipped script.
    Public Class DataJobsTests
        ''' <summary>
        ''' xUnit builds a new instance for every test, so each test starts from a fresh data file
        ''' and login.
        ''' </summary>
        Public Sub New()
            Fresh()
        End Sub

        <Fact>
        Public Sub Shop_OpensWithItsNameAsTitle()
            ' Calling OnLoad through reflection raises Load on a new instance without showing the
            ' form. The expected title is the shop name that comes from the shipped script.
            Renew("frmShop")
            Dim f = My.Forms.frmShop
            GetType(Form).GetMethod("OnLoad", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
            Assert.Equal("我的店铺", f.Text)
        End Sub

        <Fact>
        Public Sub ShopName_IsSavedAndBecomesTheTitle()
            Renew("frmShopName")
            Dim f = My.Forms.frmShopName
            f.Show()
            ' The form opens with the stored name. The saved value loses its surrounding spaces,
            ' so " 新店 " is stored and shown as 新店.
            Assert.Equal("我的店铺", f.TextBox1.Text)
            f.TextBox1.Text = " 新店 "
            Assert.Equal({"店铺名称已成功保存"}, Said(AddressOf f.Button1.PerformClick))
            ' Saving also retitles the default frmShop instance.
            Assert.Equal("新店", My.Forms.frmShop.Text)
            ' A second CShop reads the name back from the data file, which shows it was written
            ' there and not only kept in memory.
            Dim s As New CShop
            s.Open()
            Assert.Equal("新店", s.Info("ShopName"))
        End Sub

        <Fact>
        Public Sub Merchandise_IsAddedFoundEditedAndOnlyUnpurchasedDeleted()
            Renew("frmMerchandiseQuery", "frmMerchandise")
            Dim q = My.Forms.frmMerchandiseQuery, m = My.Forms.frmMerchandise
            ' This handler runs once the query form's add button shows frmMerchandise. A price of
            ' -1 is refused with a message, then 2.50 is saved, and Said collects both messages in
            ' that order.
            AddHandler m.Shown, Sub()
                                    m.MerCode.Text = "m1" : m.MerName.Text = "可乐" : m.MerPrice.Text = "-1"
                                    m.Button1.PerformClick()
                                    m.MerPrice.Text = "2.50"
                                    m.Button1.PerformClick()
                                End Sub
            q.Show()
            Assert.Equal({"单价应该是一个大于或等于0的数值", "商品信息已成功保存"}, Said(AddressOf q.Button2.PerformClick))
            ' Searching by the name lists only the new goods.
            q.TextBox1.Text = "可乐"
            q.Button1.PerformClick()
            Assert.Equal({"m1"}, Column(q.DataGridView1, 0))

            ' The earlier instance still carries the add handler, so a new instance is taken that
            ' has only the edit handler.
            Renew("frmMerchandise")
            m = My.Forms.frmMerchandise
            AddHandler m.Shown, Sub()
                                    m.MerPrice.Text = "3"
                                    m.Button1.PerformClick()
                                End Sub
            ' The edit button works on the current row, the only one listed. The price cell then
            ' holds the Decimal 3 rather than text.
            Assert.Equal({"商品信息已成功保存"}, Said(AddressOf q.Button3.PerformClick))
            Assert.Equal(3D, q.DataGridView1.Rows(0).Cells(2).Value)

            ' A purchase of m1 from supplier 000 makes m1 undeletable.
            Assert.True(MShop.Employee.Purchase("000", "m1", 3D, 1D))
            Assert.Equal({"此商品已有进货记录，不能删除了！"}, Said(AddressOf q.Button4.PerformClick))
            ' A new m2 with no purchases can be deleted: the timer answers Yes to the question,
            ' and the success message follows.
            AddMerchandise("m2", "1")
            q.TextBox1.Text = "m2"
            q.DoFind()
            Assert.Equal({"您真的要删除此商品记录吗？", "商品记录已删除"}, Said(AddressOf q.Button4.PerformClick))
            Assert.False(New CMerchandise().PkExists("m2"))
            Assert.True(New CMerchandise().PkExists("m1"))
            ' 101 goods in all: the list shows the first 100.
            For i = 1 To 100
                AddMerchandise("n" & i, "1")
            Next
            ' An empty search text matches all goods.
            q.TextBox1.Text = ""
            q.DoFind()
            Assert.Equal(100, q.DataGridView1.Rows.Count)
            q.Close()
        End Sub

        <Fact>
        Public Sub Suppliers_AreAddedFoundEditedAndOnlyUnusedDeleted()
            Renew("frmSupplierQuery", "frmSupplier")
            Dim q = My.Forms.frmSupplierQuery, s = My.Forms.frmSupplier
            ' The first save has no supplier name and is refused; the second, with a name, is
            ' saved.
            AddHandler s.Shown, Sub()
                                    s.SupCode.Text = "s1"
                                    s.Button1.PerformClick()
                                    s.SupName.Text = "饮料公司"
                                    s.Button1.PerformClick()
                                End Sub
            q.Show()
            Assert.Equal({"请指定供应商名称", "供应商信息已成功保存"}, Said(AddressOf q.Button2.PerformClick))
            ' Part of the name is enough to find the supplier.
            q.TextBox1.Text = "饮料"
            q.DoFind()
            Assert.Equal({"s1"}, Column(q.DataGridView1, 0))

            ' A new instance drops the add handler, as for the merchandise form.
            Renew("frmSupplier")
            s = My.Forms.frmSupplier
            AddHandler s.Shown, Sub()
                                    s.SupDesc.Text = "送货上门"
                                    s.Button1.PerformClick()
                                End Sub
            Assert.Equal({"供应商信息已成功保存"}, Said(AddressOf q.Button3.PerformClick))
            Assert.Equal("送货上门", q.DataGridView1.Rows(0).Cells(2).Value)

            ' A payment to s1 counts as a transaction, so deleting s1 is refused.
            Assert.True(MShop.Employee.Pay("s1", 5D))
            Assert.Equal({"此供应商已有交易记录，不能删除了！"}, Said(AddressOf q.Button4.PerformClick))
            ' Clearing the search lists every supplier. Supplier 000, which has no records in this
            ' test, is then picked for deleting.
            q.TextBox1.Text = ""
            q.DoFind()
            SelectRow(q.DataGridView1, "000")
            Assert.Equal({"您真的要删除此供应商信息吗？", "供应商信息已删除"}, Said(AddressOf q.Button4.PerformClick))
            ' The grid is refreshed after the delete, leaving only s1.
            Assert.Equal(1, q.DataGridView1.Rows.Count)
            Assert.False(New CSupplier().PkExists("000"))
            Assert.True(New CSupplier().PkExists("s1"))
            q.Close()
        End Sub

        <Fact>
        Public Sub Purchases_AreFoundByTextAndDateRangeAndDeleted()
            ' Three purchases of m1, each of quantity 1, are written straight into the table at
            ' fixed times. Two fall either side of midnight starting 1/1/2024 and one on 1/2, so
            ' m1's purchase sum is 3.
            For Each t In {"#12/31/2023 23:30:00#", "#1/1/2024 00:10:00#", "#1/2/2024#"}
                Assert.True(MShop.Shop.ExecuteNonQuery("Insert Into Purchase(SupCode,MerCode,PurPrice,PurNumber,PurTime,EmpCode) Values('000','m1',2,1," & t & ",'001');"))
            Next
            ' The purchase of m2 is made now. Only it is listed on opening, so the default date
            ' range leaves out the fixed times.
            Assert.True(MShop.Employee.Purchase("000", "m2", 3D, 4D))
            Renew("frmPurchaseQuery")
            Dim q = My.Forms.frmPurchaseQuery
            q.Show()
            Assert.Equal({"m2"}, Column(q.DataGridView1, 2))
            ' The bounds are given later date first. The search still finds the purchases at 12/31
            ' 23:30 and 1/1 00:10 (ids 1 and 2), while 1/2 00:00 falls outside, so each bound
            ' covers its whole day.
            q.DateTimePicker1.Value = New Date(2024, 1, 1)
            q.DateTimePicker2.Value = New Date(2023, 12, 31)
            q.Button1.PerformClick()
            Assert.Equal({"1", "2"}, Column(q.DataGridView1, 0))

            ' The text narrows the list to m2, and the range now runs from 1/1/2024 to now,
            ' leaving only id 4.
            q.TextBox1.Text = "m2"
            q.DateTimePicker2.Value = Now
            q.DoFind()
            Assert.Equal({"4"}, Column(q.DataGridView1, 0))
            ' Deleting removes the purchase from m2's sum, while m1's three purchases stay.
            Assert.Equal({"真的要删除这条进货记录吗？", "进货记录已成功删除"}, Said(AddressOf q.Button3.PerformClick))
            Assert.Equal(0D, CMerchandise.GetPurchaseSum("m2"))
            Assert.Equal(3D, CMerchandise.GetPurchaseSum("m1"))
            q.Close()
        End Sub

        <Fact>
        Public Sub PurchaseBatch_RecordsThePurchasesAndThePayment()
            ' A price of 2.50 and a quantity of 4 give an amount of 10.00, shown with two
            ' decimals.
            AddMerchandise("m1", "2.50")
            Renew("frmPurchase1", "frmPurchase2", "frmPurchase3", "frmPurchaseQuery")
            Dim p1 = My.Forms.frmPurchase1, p2 = My.Forms.frmPurchase2, p3 = My.Forms.frmPurchase3
            ' These handlers carry the wizard on: the second step moves straight on, and the third
            ' pays 6 of the 10.
            AddHandler p2.Shown, Sub() p2.Button3.PerformClick()
            AddHandler p3.Shown, Sub()
                                     p3.TextBox2.Text = "6"
                                     p3.Button2.PerformClick()
                                 End Sub
            p1.Show()
            p1.MerCode.Text = "m1"
            p1.PurNumber.Text = "4"
            p1.Button1.PerformClick()
            Assert.Equal("10.00", p1.txtAmount.Text)
            Assert.Equal({"进货批次已成功创建"}, Said(AddressOf p1.Button3.PerformClick))
            Assert.Equal(4D, CMerchandise.GetPurchaseSum("m1"))
            ' The payment goes to supplier 000, which the test never chose, and leaves 10 − 6 = 4
            ' payable.
            Assert.Equal(6D, CSupplier.GetPaidAmount("000"))
            Assert.Equal(4D, CSupplier.GetPayableAmount("000"))
            ' After the batch, the purchase list is open with the one new purchase.
            Assert.Equal(1, My.Forms.frmPurchaseQuery.DataGridView1.Rows.Count)
            My.Forms.frmPurchaseQuery.Close()
        End Sub

        <Fact>
        Public Sub SuppliersBalance_IsPaidFromThePurchaseList()
            ' Buying 4 at 2.5 leaves 10 owed to supplier 000.
            Assert.True(MShop.Employee.Purchase("000", "m1", 2.5D, 4D))
            Renew("frmPurchaseQuery", "frmPay")
            Dim q = My.Forms.frmPurchaseQuery, p = My.Forms.frmPay
            Dim offered As String = Nothing
            ' Opened from the purchase list, the pay form is already filled with the owed amount
            ' and a description. Saving it unchanged clears the balance.
            AddHandler p.Shown, Sub()
                                    offered = p.PayAmount.Text & " " & p.PayDesc.Text
                                    p.Button1.PerformClick()
                                End Sub
            q.Show()
            Assert.Equal({"支付记录已成功保存"}, Said(AddressOf q.Button5.PerformClick))
            Assert.Equal("10.00 支付货款", offered)
            Assert.Equal(0D, CSupplier.GetPayableAmount("000"))
            q.Close()
        End Sub

        <Fact>
        Public Sub Payments_AreAddedFoundAndDeleted_NonPositiveAmountsRefused()
            Renew("frmPayQuery", "frmPay")
            Dim q = My.Forms.frmPayQuery, p = My.Forms.frmPay
            AddHandler p.Shown, Sub()
                                    ' An amount of 0 is refused, and 7 is then saved.
                                    p.SupCode.Text = "000" : p.PayAmount.Text = "0"
                                    p.Button1.PerformClick()
                                    p.PayAmount.Text = "7"
                                    p.Button1.PerformClick()
                                End Sub
            q.Show()
            Assert.Equal({"支付金额应该是大于0的数值", "支付记录已成功保存"}, Said(AddressOf q.Button2.PerformClick))
            q.TextBox1.Text = "000"
            q.DoFind()
            ' Column 2 shows the amount as 7, without decimals.
            Assert.Equal({"7"}, Column(q.DataGridView1, 2))
            ' Delete acts on the current row, so the row is set first.
            q.DataGridView1.CurrentCell = q.DataGridView1.Rows(0).Cells(0)
            Assert.Equal({"真的要删除这条支出记录吗？", "支出记录已成功删除"}, Said(AddressOf q.Button3.PerformClick))
            Assert.Equal(0D, CSupplier.GetPaidAmount("000"))
            q.Close()
        End Sub

        <Fact>
        Public Sub Stock_OfOneItemAndOfAll()
            AddMerchandise("m1", "2")
            AddMerchandise("m2", "2")
            ' Purchases of 6 and 4, less a sale of 3 to customer 00, leave 7 in stock.
            Assert.True(MShop.Employee.Purchase("000", "m1", 2D, 6D))
            Assert.True(MShop.Employee.Purchase("000", "m1", 2D, 4D))
            Assert.True(MShop.Employee.Sell("00", "m1", 5D, 3D))
            Renew("frmMerchandiseStock", "frmMerchandiseStockAll")
            Dim one = My.Forms.frmMerchandiseStock
            one.Show()
            ' Setting the code alone fills in the totals, with no button pressed.
            one.MerCode.Text = "m1"
            Assert.Equal({"10", "3", "7"}, {one.txtPurchaseSum.Text, one.txtSellSum.Text, one.txtStock.Text})
            Dim all = My.Forms.frmMerchandiseStockAll
            all.Show()
            ' Only columns 0, 2, 3 and 4 are compared, and column 1 is skipped. m2, with no
            ' movement, shows zeros.
            Assert.Equal({"m1", "10", "3", "7"}, Enumerable.Range(0, 5).Where(Function(i) i <> 1).Select(Function(i) CStr(all.DataGridView1.Rows(0).Cells(i).Value)))
            Assert.Equal({"m2", "0", "0", "0"}, Enumerable.Range(0, 5).Where(Function(i) i <> 1).Select(Function(i) CStr(all.DataGridView1.Rows(1).Cells(i).Value)))
            all.Close()
            one.Close()
        End Sub

        <Fact>
        Public Sub Profit_IsReceiptsLessPayments()
            Renew("frmFinanceGain")
            Dim f = My.Forms.frmFinanceGain
            f.Show()
            ' No purchases, payments, sales or receipts yet: every total is 0.
            Assert.Equal({"0", "0", "0", "0", "0"}, {f.txtPurchaseAmount.Text, f.txtPaidAmount.Text, f.txtSoldAmount.Text, f.txtReceiptedAmount.Text, f.txtGain.Text})
            ' The purchase is 2.5 × 4 = 10 and the sale is 5 × 3 = 15, but profit counts only
            ' money moved. Receipts of 4 less payments of 6 give -2, and a negative result turns
            ' the box LightPink.
            Assert.True(MShop.Employee.Purchase("000", "m1", 2.5D, 4D))
            Assert.True(MShop.Employee.Pay("000", 6D))
            Assert.True(MShop.Employee.Sell("00", "m1", 5D, 3D))
            Assert.True(MShop.Employee.Receipt("00", 4D))
            ' Button1 recomputes the totals from the file.
            f.Button1.PerformClick()
            Assert.Equal({"10", "6", "15", "4", "-2"}, {f.txtPurchaseAmount.Text, f.txtPaidAmount.Text, f.txtSoldAmount.Text, f.txtReceiptedAmount.Text, f.txtGain.Text})
            Assert.Equal(Drawing.Color.LightPink, f.txtGain.BackColor)
            f.Close()
        End Sub

        <Fact>
        Public Sub HomePagePicture_OpensTheVendorSite()
            ' A stand-in for the desktop's opener, which writes down what it was given.
            Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath, "vbdata-opener")
            ' Any file left from an earlier run is deleted, so only this click can make it appear.
            Dim opened As String = IO.Path.Combine(dir, "opened.txt")
            IO.Directory.CreateDirectory(dir)
            IO.File.Delete(opened)
            ' The script writes its first argument into opened.txt.
            IO.File.WriteAllText(IO.Path.Combine(dir, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > '" & opened & "'" & vbLf)
            ' chmod +x makes the script runnable. Putting its folder first on PATH means it is
            ' found before any other xdg-open.
            Process.Start("chmod", "+x " & IO.Path.Combine(dir, "xdg-open")).WaitForExit()
            Dim path As String = Environment.GetEnvironmentVariable("PATH")
            Environment.SetEnvironmentVariable("PATH", dir & ":" & path)
            Try
                Dim pic = My.Forms.frmShop.PictureBox1
                ' Invoking OnClick through reflection raises Click on the picture box without
                ' showing frmShop, and Said answers any message box the click shows.
                Dim texts = Said(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pic, {EventArgs.Empty}))
                ' Opening runs in another process, so the test polls up to 100 × 50 ms, about five
                ' seconds, for the file. Without a network, the program shows a message instead.
                If Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable Then
                    For i = 1 To 100
                        If IO.File.Exists(opened) Then Exit For
                        Threading.Thread.Sleep(50)
                    Next
                    Assert.Equal("http://www.shopvendor.example", IO.File.ReadAllText(opened).Trim)
                Else
                    Assert.Equal({"请检查您的电脑是否已正确连接到互联网"}, texts)
                End If
            Finally
                ' PATH is restored even if an assertion fails, so later tests see the original.
                Environment.SetEnvironmentVariable("PATH", path)
            End Try
        End Sub
    End Class
End Namespace
