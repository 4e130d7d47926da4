Imports ShopManager.PririNia.DataX.DaoX
Namespace ShopManager
Public Class frmSellQuery
    '查找
    Public Sub DoFind()
        Dim find As String
        ' Empty text gives "%%", which matches every record in the date range.
        find = "%" & Trim(TextBox1.Text) & "%"
        ' The range runs from the start of the earlier picker's day to the last second of the later one's.
        Dim d1 As Date = DateTimePicker1.Value.Date, d2 As Date = DateTimePicker2.Value.Date
        ' Cell 0 is the sale id used for deletion, cell 1 the customer code and cell 2 the product
        ' code; the widths below assume these seven columns.
        Dim ds As DataSet = Shop.ExecuteDataSet("Select Top 100 SelId As 编号,CusCode As 顾客,MerCode As 商品,SelPrice As 单价,SelNumber As 数量,EmpCode As 员工,SelTime As 时间 From Sell Where (CusCode Like ? Or MerCode Like ? Or EmpCode Like ?) And (SelTime >= ? AND SelTime<= ?);", "t1", _
            find, find, find, If(d1 < d2, d1, d2), If(d1 < d2, d2, d1).AddSeconds(86399))
        With DataGridView1
            .DataSource = ds
            .DataMember = "t1"
            .Columns(0).Width = 80
            .Columns(1).Width = 100
            .Columns(2).Width = 100
            .Columns(3).Width = 100
            .Columns(4).Width = 80
            .Columns(5).Width = 100
            .Columns(6).Width = 120
            .Refresh()
        End With
    End Sub
    '日期范围
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        PririNia.CDateTime.SetDate(ComboBox1.Text, DateTimePicker1, DateTimePicker2)
        DoFind()
    End Sub

    '关闭
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub
    '载入
    Private Sub frmSellQuery_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the index raises SelectedIndexChanged, which fills both date pickers and runs
        ' the first search.
        ComboBox1.SelectedIndex = 0
    End Sub

    '顾客信息
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        With DataGridView1
            If Not IsNothing(.CurrentRow) Then
                frmCustomerQuery.TextBox1.Text = .CurrentRow.Cells(1).Value.ToString()
                frmCustomerQuery.DoFind()
            End If
        End With
        frmCustomerQuery.ShowDialog()
        frmCustomerQuery.Dispose()
    End Sub
    '商品信息
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        With DataGridView1
            If Not IsNothing(.CurrentRow) Then
                frmMerchandiseQuery.TextBox1.Text = .CurrentRow.Cells(2).Value.ToString()
                frmMerchandiseQuery.DoFind()
            End If
        End With
        frmMerchandiseQuery.ShowDialog()
        frmMerchandiseQuery.Dispose()
    End Sub
    '删除
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        With DataGridView1
            If IsNothing(.CurrentRow) Then
                MsgBox("没有可删除的销售记录")
                Exit Sub
            End If
            If MsgBox("真的要删除这条销售记录吗？", vbQuestion + vbYesNo) = vbYes Then
                Dim rst As New COledbRecord(Shop, "Sell", "SelId", ShopManager.PririNia.DataX.EPKType.NumberType)
                ' The grid row is removed only after the database delete succeeds.
                If rst.Delete(.CurrentRow.Cells(0).Value) Then
                    .Rows.Remove(.CurrentRow)
                    MsgBox("销售记录已成功删除")
                Else
                    PririNia.CErr.Unknow()
                End If
            End If
        End With
    End Sub

    '查找
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DoFind()
    End Sub
    '检测回车
    Private Sub TextBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If e.KeyCode = Keys.Enter Then
            Call DoFind()
        End If
    End Sub
    '新销售
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' This form is hidden while the sale is entered; frmSell1's cancel or frmSell3's finish
        ' shows it again.
        Me.Hide()
        frmSell1.ShowDialog()
    End Sub
    '收款
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        With DataGridView1
            If Not IsNothing(.CurrentRow) Then
                Dim cus As String = .CurrentRow.Cells(1).Value.ToString()
                frmReceipt.CusCode.Text = cus
                ' The amount this customer still owes is shown with two decimals.
                frmReceipt.RecAmount.Text = CCustomer.GetReceivableAmount(cus).ToString("0.00")
                frmReceipt.RecDesc.Text = "收取货款"
            End If
        End With
        frmReceipt.ShowDialog()
        frmReceipt.Dispose()
    End Sub
End Class
End Namespace
