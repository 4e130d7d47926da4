' Handles the entry of a single sale. Typing a merchandise code looks the item up and fills in its
' name, its price and a quantity of 1. The line total is recomputed whenever the price or quantity
' changes. Add checks the inputs and appends a row to the grid, and the running total in txtAmount
' is recomputed after every add or delete. Checkout hides this form and opens frmSell2 modally.
Imports ShopManager.PririNia.DataX.DaoX

Namespace ShopManager
Public Class frmSell1

#Region "私有过程"
    ''' <summary>
    ''' Sums column 4, the subtotal text that Button1_Click copied from SelSum. For example, rows of
    ''' 12.50 and 3.00 give "15.50", while an empty grid shows "0" with no decimals.
    ''' </summary>
    Private Sub DoCalcAmount()
        Dim sngAmount As Decimal
        Dim intIndex As Integer
        With DataGridView1
            If .Rows.Count > 0 Then
                sngAmount = 0
                For intIndex = 0 To .Rows.Count - 1
                    sngAmount = sngAmount + CDec(.Rows(intIndex).Cells(4).Value)
                Next intIndex
                txtAmount.Text = sngAmount.ToString("0.00")
            Else
                txtAmount.Text = "0"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs on every edit of either field, so one of them is often half-typed. Any conversion
    ''' failure blanks the line total instead of raising. For example, a price of 2.5 and a quantity
    ''' of 4 give "10.00".
    ''' </summary>
    Private Sub DoCalcSum()
        Try
            SelSum.Text = (CDec(SelPrice.Text) * CDec(Me.SelNumber.Text)).ToString("0.00")
        Catch ex As Exception
            SelSum.Text = ""
        End Try
    End Sub
#End Region

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
        frmSellQuery.Show()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        With DataGridView1
            If Not IsNothing(.CurrentRow) Then
                ' The current row's name in column 1 becomes the search text, so the query form
                ' opens already filtered.
                frmMerchandiseQuery.TextBox1.Text = .CurrentRow.Cells(1).Value.ToString
                frmMerchandiseQuery.DoFind()
            End If
        End With
        frmMerchandiseQuery.ShowDialog()
        frmMerchandiseQuery.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        With DataGridView1
            If IsNothing(.CurrentRow) Then
                MsgBox("没有可删除的商品记录")
                Exit Sub
            End If
            .Rows.Remove(.CurrentRow)
            Call DoCalcAmount()
        End With
    End Sub

    Private Sub frmSell1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With DataGridView1
            ' The order of the columns fixes the cell indexes used elsewhere: 0 code, 1 name, 2
            ' price, 3 quantity and 4 subtotal.
            .Columns.Clear()
            .Columns.Add("商品代码", "商品代码")
            .Columns.Add("商品名称", "商品名称")
            .Columns.Add("单价", "单价")
            .Columns.Add("数量", "数量")
            .Columns.Add("小计", "小计")
            .Columns(0).Width = 150
            .Columns(1).Width = 150
        End With
    End Sub

    Private Sub SelPrice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelPrice.TextChanged
        Call Me.DoCalcSum()
    End Sub

    Private Sub SelNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelNumber.TextChanged
        Call Me.DoCalcSum()
    End Sub

    Private Sub MerCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MerCode.TextChanged
        '根据商品代码查找商品名称
        Dim ObjM As New CMerchandise
        ' Runs on each keystroke. Setting SelPrice and then SelNumber runs DoCalcSum twice, and
        ' the second run uses a quantity of 1.
        If ObjM.Load(MerCode.Text) Then
            MerName.Text = ObjM("MerName").ToString
            SelPrice.Text = ObjM("MerPrice").ToString
            SelNumber.Text = "1"
        Else
            ' Button1_Click rejects an unknown code because the name is empty after a failed
            ' lookup.
            MerName.Text = ""
            SelPrice.Text = ""
            SelNumber.Text = ""
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If MerName.Text = "" Then
            MsgBox("请输入商品代码")
            MerCode.Focus()
            Exit Sub
        End If
        Dim sngPrice As Decimal
        If Not Decimal.TryParse(SelPrice.Text, sngPrice) Then
            MsgBox("单价应该是大于或等于0的数值")
            SelPrice.Focus()
            Exit Sub
        End If
        ' A price of zero is allowed, but the quantity check below requires a value strictly above
        ' zero.
        If sngPrice < 0 Then
            MsgBox("单价应该是大于或等于0的数值")
            SelPrice.Focus()
            Exit Sub
        End If
        Dim sngNumber As Decimal
        If Not Decimal.TryParse(SelNumber.Text, sngNumber) Then
            MsgBox("数量应该是大于0的数值")
            SelNumber.Focus()
            Exit Sub
        End If
        If sngNumber <= 0 Then
            MsgBox("数量应该是大于0的数值")
            SelNumber.Focus()
            Exit Sub
        End If
        Dim intRow As Integer
        With DataGridView1
            intRow = .Rows.Add()
            .Rows(intRow).Cells(0).Value = MerCode.Text
            .Rows(intRow).Cells(1).Value = MerName.Text
            ' The cells keep the text as typed rather than the parsed decimals, and the subtotal
            ' is whatever DoCalcSum last wrote.
            .Rows(intRow).Cells(2).Value = SelPrice.Text
            .Rows(intRow).Cells(3).Value = SelNumber.Text
            .Rows(intRow).Cells(4).Value = SelSum.Text
        End With
        DoCalcAmount()
        MerCode.Text = ""
        MerCode.Focus()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        With DataGridView1
            If .Rows.Count < 1 Then
                MsgBox("请添加销售商品")
                MerCode.Focus()
                Exit Sub
            End If
        End With
        ' Hiding the form rather than closing it keeps the grid rows alive while frmSell2 is
        ' shown.
        Me.Hide()
        frmSell2.ShowDialog()
    End Sub
End Class
End Namespace
