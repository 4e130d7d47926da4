' Supplier search window. The typed text is escaped and matched against code, name and remarks,
' and up to 100 matches fill the grid. Add opens a blank supplier form. Edit and delete act on the
' grid's current row, keyed by the supplier code in column 0. Delete refuses suppliers with
' transactions and asks for confirmation first. The search runs on load, on the find button and on
' Enter in the text box.
Namespace ShopManager
Public Class frmSupplierQuery
    Sub DoFind()
        Dim s1 As String
        Dim ds As DataSet
        Dim d As DataGridView
        ' Doubling single quotes keeps them inside the SQL literal, e.g. ab'c becomes ab''c.
        s1 = Replace(Trim(TextBox1.Text), "'", "''")

        ' The same term is a substring match on all three columns, and the aliases become the grid
        ' headers.
        s1 = "Select Top 100 SupCode As 供应商代码,SupName As 供应商名称,SupDesc As 备注" & _
                " From Supplier Where SupCode Like '%" & s1 & "%'" & _
                " Or SupName Like '%" & s1 & "%' Or SupDesc Like '%" & s1 & "%';"
        ds = MShop.Shop.ExecuteDataSet(s1, "t1")
        ' Nothing is treated as a failed query.
        If IsNothing(ds) Then
            MsgBox("查询供应商错误！")
            Exit Sub
        End If
        d = DataGridView1
        ' DataMember must match the t1 name passed to ExecuteDataSet.
        d.DataSource = ds: d.DataMember = "t1"
        ' Indexes 0 to 2 follow the select order: code, name, remarks.
        d.Columns(0).Width = 150
        d.Columns(1).Width = 150
        d.Columns(2).Width = 100
        d.Refresh()
        d = Nothing
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DoFind()
    End Sub

    Private Sub frmSupplierQuery_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DoFind()
    End Sub

    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then DoFind()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        PririNia.CL.FormClear(frmSupplier)
        ' A new supplier needs an editable code, while the edit path locks it.
        frmSupplier.SupCode.ReadOnly = False
        frmSupplier.ShowDialog()
        frmSupplier.Dispose()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim d As DataGridView
        Dim sp As CSupplier
        d = DataGridView1
        If IsNothing(d.CurrentRow) Then
            MsgBox("没有可以编辑的供应商信息")
            d = Nothing
            Exit Sub
        End If

        PririNia.CL.FormClear(frmSupplier)
        sp = New CSupplier
        ' Load fails when the supplier was removed after the search filled the grid.
        If sp.Load(CStr(d.CurrentRow.Cells(0).Value)) Then
            sp.WriteForm(frmSupplier)
            frmSupplier.SupCode.ReadOnly = True
            frmSupplier.ShowDialog()
            frmSupplier.Dispose()
        Else
            MsgBox("供应商信息可能已删除")
        End If

        d = Nothing

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim d As DataGridView
        Dim sp As CSupplier
        d = DataGridView1

        If IsNothing(d.CurrentRow) Then
            MsgBox("没有可以删除的供应商信息")
            d = Nothing
            Exit Sub
        End If

        ' Checked before confirming, so a supplier with transactions is refused without a prompt.
        If CSupplier.Used(d.CurrentRow.Cells(0).Value.ToString) = True Then
            MsgBox("此供应商已有交易记录，不能删除了！")
            Exit Sub
        End If

        If MsgBox("您真的要删除此供应商信息吗？", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        sp = New CSupplier

        If sp.Delete(d.CurrentRow.Cells(0).Value) Then
            ' Only the grid row is removed; the list is not queried again.
            d.Rows.Remove(d.CurrentRow)
            MsgBox("供应商信息已删除")
        Else
            PririNia.CErr.Unknow()
        End If

        d = Nothing
    End Sub

    ''' <summary>
    ''' Enter in the search box runs the same search as the find button.
    ''' </summary>
    Private Sub TextBox1_KeyUp1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If e.KeyCode = Keys.Enter Then DoFind()
    End Sub
End Class
End Namespace
