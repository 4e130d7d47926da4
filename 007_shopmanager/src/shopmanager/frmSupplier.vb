' Saves supplier details through CSupplier, which reads the fields itself via ReadForm, then
' refreshes frmSupplierQuery's results and closes.
Namespace ShopManager
Public Class frmSupplier

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim sup As New CSupplier()
            ' The duplicate-code check runs only while SupCode is editable; any answer but Yes
            ' exits without saving.
            If Me.SupCode.ReadOnly = False And sup.PkExists(Trim(Me.SupCode.Text)) Then
                If MsgBox("供应商代码已存在，要用新的信息替换吗？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            End If
            ' If ReadForm or Save returns False, the form stays open silently, while exceptions
            ' show their message.
            If sup.ReadForm(Me) Then
                If sup.Save Then
                    frmSupplierQuery.DoFind()
                    MsgBox("供应商信息已成功保存")
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
End Class
End Namespace
