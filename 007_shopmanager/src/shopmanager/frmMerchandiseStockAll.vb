' Lists every code and name from the Merchandise table in a grid, then adds purchase, sales and
' stock columns and fills them row by row. It runs on load and again when a refresh is confirmed;
' each row makes two separate lookups, which is why a slow-operation prompt exists.
Namespace ShopManager
Public Class frmMerchandiseStockAll

    Public Sub DoCalc()
        Dim sqlStr As String
        Dim ds As DataSet
        sqlStr = "Select MerCode As 商品代码,MerName As 商品名称 From Merchandise;"
        ds = Shop.ExecuteDataSet(sqlStr, "t1")
        With DataGridView1
            ' This clears the columns added on a previous run so the computed columns are not
            ' added a second time.
            .Columns.Clear()
            .DataSource = ds
            .DataMember = "t1"
            .Refresh()
        End With
        With DataGridView1
            ' The bound code and name columns take indexes 0 and 1, so these become indexes 2 to
            ' 4, and the widths and cell indexes below depend on that order.
            .Columns.Add("进货总量", "进货总量")
            .Columns.Add("销售总量", "销售总量")
            .Columns.Add("库存量", "库存量")
            .Columns(0).Width = 150
            .Columns(1).Width = 150
            .Columns(2).Width = 100
            .Columns(3).Width = 100
            .Columns(4).Width = 100
        End With
        Dim i, rowCount As Integer
        ' This is the index of the last row, so the loop visits every row including index 0.
        rowCount = DataGridView1.Rows.Count - 1
        With DataGridView1
            For i = 0 To rowCount
                sqlStr = .Rows(i).Cells(0).Value.ToString
                .Rows(i).Cells(2).Value = CMerchandise.GetPurchaseSum(sqlStr)
                .Rows(i).Cells(3).Value = CMerchandise.GetSellSum(sqlStr)
                ' The stock cell is the difference of the two cells just filled, e.g. 120 - 45
                ' gives 75.
                .Rows(i).Cells(4).Value = CDec(.Rows(i).Cells(2).Value) - CDec(.Rows(i).Cells(3).Value)
            Next
        End With
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The recalculation runs only when the user answers Yes.
        If MsgBox("此操作可能需要较长时间，是否继续？", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then DoCalc()
    End Sub

    Private Sub frmMerchandiseStockAll_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DoCalc()
    End Sub
End Class
End Namespace
