' One button fills the grid with every Merchandise row through a new CShop engine. The other
' button shows in a message box what MShop.Employee.Purchase returns for fixed arguments.
Namespace ShopManager
Public Class Form1

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim shp As New CShop
        Dim ds As DataSet = shp.ExecuteDataSet("Select * from Merchandise;", "t1")
        With Me.DataGridView1
            .DataSource = ds
            ' DataMember must match the table name passed to ExecuteDataSet.
            .DataMember = "t1"
            .Refresh()
        End With
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        MsgBox(MShop.Employee.Purchase("000", "0000", 150, 2))
    End Sub
End Class
End Namespace
