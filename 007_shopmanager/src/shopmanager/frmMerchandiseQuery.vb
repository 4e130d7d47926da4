' Lists merchandise that matches a search text and drives adding, editing and deleting records.
' DoFind runs a LIKE query over code and name, capped at 100 rows, and binds table "t1" to the
' grid. It runs on load, on the search button, on Enter and after a save in the dialog. Add and
' edit both use the default frmMerchandise instance: they clear it first, and MerCode's read-only
' flag tells the dialog whether the record is new.
Option Explicit On
Imports ShopManager.PririNia.CL, ShopManager.PririNia.CErr

Namespace ShopManager
Public Class frmMerchandiseQuery
    Public Sub DoFind()
        ' Doubling single quotes keeps the search text inside the SQL string literals built below.
        Dim mStr As String = Replace(Trim(TextBox1.Text), "'", "''")
        Dim aDs As DataSet
        mStr = "Select Top 100 MerCode As 商品代码,MerName As 商品名称,MerPrice As 单价 From Merchandise " _
        & "Where MerCode Like '%" _
        & mStr _
        & "%' Or MerName Like '%" _
        & mStr & "%';"
        aDs = MShop.Shop.ExecuteDataSet(mStr, "t1")
        If IsNothing(aDs) Then
            MsgBox("查询商品错误！")
        Else
            With DataGridView1
                .DataSource = aDs
                .DataMember = "t1"
                ' Widths are set by position, so they depend on the three columns selected above
                ' staying in that order.
                .Columns(0).Width = 150
                .Columns(1).Width = 150
                .Columns(2).Width = 100
                .Refresh()
            End With
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DoFind()
    End Sub

    Private Sub frmMerchandiseQuery_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DoFind()
    End Sub

    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If e.KeyCode = Keys.Enter Then
            DoFind()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        FormClear(frmMerchandise)
        frmMerchandise.MerCode.ReadOnly = False
        frmMerchandise.ShowDialog()
        ' Disposing after the modal dialog closes releases the default instance, so the next
        ' access creates a new form.
        frmMerchandise.Dispose()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        With DataGridView1
            If IsNothing(.CurrentRow) Then
                MsgBox("没有可以编辑的商品信息")
                Exit Sub
            End If
            FormClear(frmMerchandise)
            Dim o As New CMerchandise
            ' Cell 0 holds the merchandise code, and a False result from Load is reported as the
            ' record possibly having been deleted.
            If o.Load(CStr(.CurrentRow.Cells(0).Value)) Then
                o.WriteForm(frmMerchandise)
                frmMerchandise.MerCode.ReadOnly = True
                frmMerchandise.ShowDialog()
                frmMerchandise.Dispose()
            Else
                MsgBox("商品信息可能已删除")
            End If
        End With
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        With DataGridView1
            If IsNothing(.CurrentRow) Then
                MsgBox("没有可以删除的商品记录")
                Exit Sub
            End If
            ' Deletion is refused if the merchandise has any purchase or sale records; the user is
            ' asked to confirm only after both checks pass.
            If CMerchandise.Purchased(.CurrentRow.Cells(0).Value.ToString) Then
                MsgBox("此商品已有进货记录，不能删除了！")
                Exit Sub
            End If
            If CMerchandise.Sold(.CurrentRow.Cells(0).Value.ToString) Then
                MsgBox("此商品已有销售记录，不能删除了！")
                Exit Sub
            End If
            If Not MsgBox("您真的要删除此商品记录吗？", vbQuestion + vbYesNo) = vbYes Then Exit Sub
            Dim o As New CMerchandise
            If o.Delete(.CurrentRow.Cells(0).Value) Then
                ' Only the grid row is removed; the list is not queried again.
                .Rows.Remove(.CurrentRow)
                MsgBox("商品记录已删除")
            Else
                Unknow()
            End If
        End With
    End Sub
End Class
End Namespace
