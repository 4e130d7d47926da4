' Searches payment records in the Pay table by keyword and date range, showing up to 100 rows in a
' grid where a row can be deleted or its supplier looked up. DoFind builds the SQL and binds the
' result; the date combo, the search button and the Enter key all rerun it. Setting the combo on
' load triggers the first search.
Imports ShopManager.PririNia.DataX

Namespace ShopManager
Public Class frmPayQuery

    Public Sub DoFind()
        ' Single quotes are doubled so the keyword stays inside the SQL string literals; an empty
        ' keyword gives '%%', which matches every non-null value.
        Dim s As String = Replace(Trim(TextBox1.Text), "'", "''")
        ' The three keyword matches are grouped in parentheses so the date condition applies to
        ' all of them.
        s = "Select Top 100 PayId As 编号,SupCode As 供应商,PayAmount As 支付金额,PayDesc As 备注,EmpCode As 员工,PayTime As 时间 From Pay Where (SupCode Like '%" & s & "%' Or PayDesc Like '%" & s & "%' Or EmpCode Like '%" & s & "%') And " & ShopManager.PririNia.CDateTime.GetAccessDateBetween("PayTime", DateTimePicker1.Value, DateTimePicker2.Value) & ";"
        Dim DS As DataSet = Shop.ExecuteDataSet(s, "t1")
        With DataGridView1
            .DataSource = DS
            .DataMember = "t1"
            ' Widths are set by position, so they rely on the six-column order of the select list.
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
        ' SetDate fills both pickers from the combo text before DoFind reads them.
        PririNia.CDateTime.SetDate(ComboBox1.Text, DateTimePicker1, DateTimePicker2)
        DoFind()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DoFind()
    End Sub

    Private Sub frmPayQuery_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Changing the index raises SelectedIndexChanged, which fills the grid when the form
        ' opens.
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
                MsgBox("没有可删除的支出记录")
                Exit Sub
            End If
            If MsgBox("真的要删除这条支出记录吗？", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim X As New DaoX.COledbRecord(Shop, "Pay", "PayId", EPKType.NumberType)
                ' Cell 0 holds PayId, the key passed to the record object; the grid row is removed
                ' only if the delete succeeds.
                If X.Delete(.CurrentRow.Cells(0).Value) = True Then
                    .Rows.Remove(.CurrentRow)
                    MsgBox("支出记录已成功删除")
                Else
                    PririNia.CErr.Unknow()
                End If
            End If
        End With
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        PririNia.CL.FormClear(frmPay)
        frmPay.ShowDialog()
        frmPay.Dispose()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        With DataGridView1
            If Not IsNothing(.CurrentRow) Then
                ' Column 1 holds SupCode, which is copied into the supplier form's search box and
                ' searched before that form is shown.
                frmSupplierQuery.TextBox1.Text = .CurrentRow.Cells(1).Value.ToString
                frmSupplierQuery.DoFind()
            End If
        End With
        frmSupplierQuery.ShowDialog()
        frmSupplierQuery.Dispose()
    End Sub

End Class
End Namespace
