' A purchase-record search form that lists up to 100 purchases in a grid, filtered by one text box
' and a date range. The text is matched against the supplier, merchandise and employee codes.
' DoFind is the shared refresh path used by the search button, the Enter key and the date-range
' combo. The other buttons read the selected row by column position, so they depend on the column
' order of DoFind's SELECT (0 id, 1 supplier, 2 merchandise).
Imports ShopManager.PririNia.DataX.DaoX
Namespace ShopManager
Public Class frmPurchaseQuery
    '查找
    Public Sub DoFind()
        Dim find As String
        ' Doubling each single quote keeps the user's text inside the quoted Like pattern.
        find = Replace(Trim(TextBox1.Text), "'", "''")
        Dim sqlstr As String
        ' Each code is wrapped in '%…%', so the text can match anywhere inside it. For example,
        ' "A1" matches "XA12".
        sqlstr = "Select Top 100 PurId As 编号,SupCode As 供应商,MerCode As 商品,PurPrice As 进货单价,PurNumber As 数量,EmpCode As 员工,PurTime As 时间 From Purchase Where (SupCode Like '%" & find & "%' Or MerCode Like '%" & find & "%' Or EmpCode Like '%" & find & "%') And " & PririNia.CDateTime.GetAccessDateBetween("PurTime", DateTimePicker1.Value, DateTimePicker2.Value) & ";"
        Dim ds As DataSet = Shop.ExecuteDataSet(sqlstr, "t1")
        With DataGridView1
            .DataSource = ds
            .DataMember = "t1"
            ' The width indexes 0 to 6 follow the seven aliased columns in SELECT order; adding or
            ' reordering columns shifts these indexes.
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
    Private Sub frmPurchaseQuery_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Changing the index from its initial unselected state raises SelectedIndexChanged, which
        ' sets the pickers and runs DoFind, so the grid is filled as the form opens.
        ComboBox1.SelectedIndex = 0
    End Sub

    '供应商信息
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        With DataGridView1
            If Not IsNothing(.CurrentRow) Then
                frmSupplierQuery.TextBox1.Text = .CurrentRow.Cells(1).Value.ToString()
                frmSupplierQuery.DoFind()
            End If
        End With
        ' The dialog opens even when no row is selected. Disposing it afterwards makes the next
        ' use of the default instance get a new form.
        frmSupplierQuery.ShowDialog()
        frmSupplierQuery.Dispose()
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
                MsgBox("没有可删除的进货记录")
                Exit Sub
            End If
            If MsgBox("真的要删除这条进货记录吗？", vbQuestion + vbYesNo) = vbYes Then
                Dim rst As New COledbRecord(Shop, "Purchase", "PurId", ShopManager.PririNia.DataX.EPKType.NumberType)
                ' Cells(0) holds PurId. The grid row is removed only after a successful delete, so
                ' the grid matches the table without a new query.
                If rst.Delete(.CurrentRow.Cells(0).Value) Then
                    .Rows.Remove(.CurrentRow)
                    MsgBox("进货记录已成功删除")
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
    '新批次
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' This form is hidden before the modal batch dialog opens; nothing here shows it again.
        Me.Hide()
        frmPurchase1.ShowDialog()
    End Sub
    '支付货款
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        With DataGridView1
            If Not IsNothing(.CurrentRow) Then
                Dim sup As String = .CurrentRow.Cells(1).Value.ToString()
                frmPay.SupCode.Text = sup
                ' The payable amount is shown with two decimals, so 1234.5 becomes "1234.50".
                frmPay.PayAmount.Text = CSupplier.GetPayableAmount(sup).ToString("0.00")
                frmPay.PayDesc.Text = "支付货款"
            End If
        End With
        frmPay.ShowDialog()
        frmPay.Dispose()
    End Sub
End Class
End Namespace
