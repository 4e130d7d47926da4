' Builds a purchase list in a five-column grid. Typing a merchandise code looks up its name and
' price, and editing the price or quantity keeps a line subtotal current. Adding validates the
' entry, appends a row and recomputes the total from every row's subtotal. Removing the current
' row also recomputes the total. Continuing needs at least one row, then hides this form and shows
' frmPurchase2 modally.
Namespace ShopManager
Public Class frmPurchase1

    ''' <summary>
    ''' Sums column 4 (subtotal) over all rows. For example, subtotals 12.50 and 3 give "15.50". An
    ''' empty grid shows "0" rather than "0.00".
    ''' </summary>
    Private Sub DoCalcAmount()
        Dim objGrid As DataGridView
        Dim decAmount As Decimal
        Dim intIdx As Integer

        objGrid = Me.DataGridView1
        If objGrid.Rows.Count > 0 Then
            decAmount = 0
            For intIdx = 0 To objGrid.Rows.Count - 1 Step 1
                decAmount = decAmount + CDec(objGrid.Rows(intIdx).Cells(4).Value)
            Next
            Me.txtAmount.Text = decAmount.ToString("0.00")
        Else
            Me.txtAmount.Text = "0"
        End If

        objGrid = Nothing
    End Sub

    ''' <summary>
    ''' Multiplies price by quantity, so 2.5 and 4 give "10.00". Text that CDec cannot convert,
    ''' including an empty box, clears the subtotal instead of raising.
    ''' </summary>
    Private Sub DoCalcSum()
        Try
            Me.PurSum.Text = (CDec(Me.PurPrice.Text) * CDec(Me.PurNumber.Text)).ToString("0.00")
        Catch ex As Exception
            Me.PurSum.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every keystroke. A successful Load fills name and price and sets quantity to 1,
    ''' which refreshes the subtotal through the TextChanged handlers. A failed lookup blanks all
    ''' three fields, and the empty name then blocks adding.
    ''' </summary>
    Private Sub MerCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MerCode.TextChanged
        Dim objData As New CMerchandise()

        If objData.Load(MerCode.Text) = True Then
            Me.MerName.Text = objData("MerName").ToString()
            Me.PurPrice.Text = objData("MerPrice").ToString()
            Me.PurNumber.Text = "1"
        Else
            Me.MerName.Text = ""
            Me.PurPrice.Text = ""
            Me.PurNumber.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The add and total code read cells by index, so this column order (code, name, price,
    ''' quantity, subtotal) must stay fixed.
    ''' </summary>
    Private Sub frmPurchase1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With DataGridView1
            .Columns.Clear()
            .Columns.Add("商品代码", "商品代码")
            .Columns.Add("商品名称", "商品名称")
            .Columns.Add("进货单价", "进货单价")
            .Columns.Add("数量", "数量")
            .Columns.Add("小计", "小计")
            .Columns(0).Width = 150
            .Columns(1).Width = 150
        End With
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'Close
        Me.Close()
        frmPurchaseQuery.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim decTmp As Decimal
        Dim intIdx As Integer
        Dim objGrid As DataGridView

        If Me.MerName.Text = "" Then
            MsgBox("请输入商品代码")
            Me.MerCode.Focus()
        ElseIf Decimal.TryParse(Me.PurPrice.Text, decTmp) = False Then
            MsgBox("进货单价应该是大于或等于0的数值")
            Me.PurPrice.Focus()
        ElseIf decTmp < Decimal.Zero Then
            MsgBox("进货单价应该是大于或等于0的数值")
            Me.PurPrice.Focus()
        ElseIf Decimal.TryParse(Me.PurNumber.Text, decTmp) = False Then
            MsgBox("数量应该是大于0的数值")
            Me.PurNumber.Focus()
        ElseIf decTmp <= Decimal.Zero Then
            MsgBox("数量应该是大于0的数值")
            Me.PurNumber.Focus()
        Else
            'Append
            objGrid = Me.DataGridView1
            intIdx = objGrid.Rows.Add()
            ' Cells store the text boxes' strings, so the subtotal kept is whatever DoCalcSum last
            ' wrote.
            objGrid.Rows(intIdx).Cells(0).Value = Me.MerCode.Text
            objGrid.Rows(intIdx).Cells(1).Value = Me.MerName.Text
            objGrid.Rows(intIdx).Cells(2).Value = Me.PurPrice.Text
            objGrid.Rows(intIdx).Cells(3).Value = Me.PurNumber.Text
            objGrid.Rows(intIdx).Cells(4).Value = Me.PurSum.Text
            objGrid = Nothing
            Call DoCalcAmount()
            ' Clearing the code fires MerCode_TextChanged, which blanks name, price and quantity
            ' for the next entry.
            Me.MerCode.Text = ""
            Me.MerCode.Focus()
        End If
    End Sub

    Private Sub PurPrice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurPrice.TextChanged
        Call DoCalcSum()
    End Sub

    Private Sub PurNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurNumber.TextChanged
        Call DoCalcSum()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim objGrid As DataGridView

        objGrid = Me.DataGridView1
        ' With no current row there is nothing to remove, so the total stays unchanged.
        If IsNothing(objGrid.CurrentRow) = True Then
            MsgBox("没有可删除的商品记录")
        Else
            objGrid.Rows.Remove(objGrid.CurrentRow)
            Call DoCalcAmount()
        End If
        objGrid = Nothing

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim objGrid As DataGridView

        objGrid = Me.DataGridView1
        If objGrid.Rows.Count < 1 Then
            MsgBox("请添加进货商品")
            Me.MerCode.Focus()
        Else
            Me.Hide()
            frmPurchase2.ShowDialog()
        End If
        objGrid = Nothing

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim objGrid As DataGridView

        '选择
        objGrid = Me.DataGridView1               '获取数据网格
        ' When a row is selected, its name is placed in the query form's search box and searched,
        ' so the dialog opens already filtered.
        If IsNothing(objGrid.CurrentRow) = False Then    '如果选择了行
            frmMerchandiseQuery.TextBox1.Text = objGrid.CurrentRow.Cells(1).Value.ToString()
            frmMerchandiseQuery.DoFind()           '搜索并更新网格
        End If
        objGrid = Nothing

        frmMerchandiseQuery.ShowDialog()         '显示
        frmMerchandiseQuery.Dispose()
    End Sub
End Class
End Namespace
