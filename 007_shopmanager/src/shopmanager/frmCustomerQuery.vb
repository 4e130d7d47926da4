' Lists up to 100 customers whose code, name or note contains the search text, and lets the user
' add, edit or delete them. DoFind runs on load, on the find button and on Enter, and binds the
' result table "t1" to the grid. Add and edit both reuse frmCustomer, clearing it first; the
' ReadOnly state of its code box tells the two apart. Edit and delete both take the customer code
' from cell 0 of the current row. Other query forms fill TextBox1 and call DoFind before showing
' this form, so it opens already filtered.
Namespace ShopManager
Public Class frmCustomerQuery
    Public Sub DoFind()
        Dim s1 As String
        Dim ds As DataSet
        Dim d As DataGridView
        ' The search text, inside % wildcards, is the value of each of the three ? below.
        s1 = "%" & Trim(TextBox1.Text) & "%"
        ds = MShop.Shop.ExecuteDataSet("Select Top 100 CusCode As 顾客代码,CusName As 顾客名称,CusDesc As 备注" & _
                " From Customer Where CusCode Like ? Or CusName Like ? Or CusDesc Like ?;", "t1", s1, s1, s1)
        ' A null data set is reported and the grid keeps whatever it showed before, since it is
        ' only rebound below.
        If IsNothing(ds) Then
            MsgBox("查询顾客错误！")
            Exit Sub
        End If
        d = DataGridView1
        d.DataSource = ds: d.DataMember = "t1"
        ' Indexes follow the order of the Select list; cell 0 is the code that edit and delete use.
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

    Private Sub frmCustomerQuery_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DoFind()
    End Sub

    Private Sub TextBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If e.KeyCode = Keys.Enter Then DoFind()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The shared form is cleared first; an editable code tells frmCustomer this is an add.
        PririNia.CL.FormClear(frmCustomer)
        frmCustomer.CusCode.ReadOnly = False
        frmCustomer.ShowDialog()
        ' Disposing the default instance means the next use of frmCustomer builds a fresh form.
        frmCustomer.Dispose()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim d As DataGridView
        Dim cus As CCustomer
        d = DataGridView1
        If IsNothing(d.CurrentRow) Then
            MsgBox("没有可以编辑的顾客信息")
            d = Nothing
            Exit Sub
        End If

        PririNia.CL.FormClear(frmCustomer)
        cus = New CCustomer
        ' If the code can no longer be loaded, the form is never shown and the user is told the
        ' customer may be gone.
        If cus.Load(CStr(d.CurrentRow.Cells(0).Value)) Then
            cus.WriteForm(frmCustomer)
            ' The locked code marks the form as an edit, the opposite of Button2's add.
            frmCustomer.CusCode.ReadOnly = True
            frmCustomer.ShowDialog()
            frmCustomer.Dispose()
        Else
            MsgBox("顾客信息可能已删除")
        End If

        d = Nothing
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim d As DataGridView
        Dim cus As CCustomer
        d = DataGridView1

        If IsNothing(d.CurrentRow) Then
            MsgBox("没有可以删除的顾客信息")
            d = Nothing
            Exit Sub
        End If

        ' Customers with sales or receipts are refused before the user is asked to confirm.
        If CCustomer.Used(d.CurrentRow.Cells(0).Value.ToString) = True Then
            MsgBox("此顾客已有交易记录，不能删除了！")
            Exit Sub
        End If

        If MsgBox("您真的要删除此顾客信息吗？", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        cus = New CCustomer

        If cus.Delete(d.CurrentRow.Cells(0).Value) Then
            ' The grid row is removed only after the database delete succeeds, which keeps the
            ' grid in step without running the query again.
            d.Rows.Remove(d.CurrentRow)
            MsgBox("顾客信息已删除")
        Else
            PririNia.CErr.Unknow()
        End If

        d = Nothing
    End Sub
End Class
End Namespace
