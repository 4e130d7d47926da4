Imports ShopManager.PririNia.DataX

Namespace ShopManager
Public Class frmReceiptQuery

    Public Sub DoFind()
        ' Empty text becomes "%%", which matches any non-null value.
        Dim s As String = "%" & Trim(TextBox1.Text) & "%"
        ' The range runs from the start of the earlier picker's day to the last second of the later one's.
        Dim d1 As Date = DateTimePicker1.Value.Date, d2 As Date = DateTimePicker2.Value.Date
        ' Delete reads RecId from cell 0, the customer button reads CusCode from cell 1, and the
        ' widths below are set by index. At most 100 rows are listed.
        Dim DS As DataSet = Shop.ExecuteDataSet("Select Top 100 RecId As 编号,CusCode As 顾客,RecAmount As 收款金额,RecDesc As 备注,EmpCode As 员工,RecTime As 时间 From Receipt Where (CusCode Like ? Or RecDesc Like ? Or EmpCode Like ?) And (RecTime >= ? AND RecTime<= ?);", "t1", _
            s, s, s, If(d1 < d2, d1, d2), If(d1 < d2, d2, d1).AddSeconds(86399))
        With DataGridView1
            .DataSource = DS
            .DataMember = "t1"
            .Columns(0).Width = 80
            .Columns(1).Width = 100
            .Columns(2).Width = 100
            .Columns(3).Width = 100
            .Columns(4).Width = 100
            .Columns(5).Width = 120
            .Refresh()
        End With
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        PririNia.CDateTime.SetDate(ComboBox1.Text, DateTimePicker1, DateTimePicker2)
        DoFind()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DoFind()
    End Sub

    Private Sub frmReceiptQuery_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the index fires SelectedIndexChanged, which fills in the dates and lists them.
        ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If e.KeyCode = Keys.Enter Then DoFind()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        With DataGridView1
            If IsNothing(.CurrentRow) Then
                MsgBox("没有可删除的收款记录")
                Exit Sub
            End If
            If MsgBox("真的要删除这条收款记录吗？", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim X As New DaoX.COledbRecord(Shop, "Receipt", "RecId", EPKType.NumberType)
                If X.Delete(.CurrentRow.Cells(0).Value) = True Then
                    ' The row is removed locally rather than re-querying.
                    .Rows.Remove(.CurrentRow)
                    MsgBox("收款记录已成功删除")
                Else
                    PririNia.CErr.Unknow()
                End If
            End If
        End With
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        PririNia.CL.FormClear(frmReceipt)
        frmReceipt.ShowDialog()
        frmReceipt.Dispose()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        With DataGridView1
            If Not IsNothing(.CurrentRow) Then
                ' Pre-fills the customer search with the selected row's customer code.
                frmCustomerQuery.TextBox1.Text = .CurrentRow.Cells(1).Value.ToString
                frmCustomerQuery.DoFind()
            End If
        End With
        frmCustomerQuery.ShowDialog()
        frmCustomerQuery.Dispose()
    End Sub

End Class
End Namespace
